''' <summary>
''' Applies pickup-person changes to the online table tbl_Sign_Parent_Online and the offline table
''' tbl_Sign_Parent_Offline. Each sub first translates its incoming id through
''' B_Control_Centre_New_Id. Properties and notes subs overwrite an existing row only when the
''' record's Guest_Time_Stamp is newer than the stored stamp, while the PIN subs skip that check.
''' New rows take an id from get_unique_id, and after a successful save Update_Class_Adult_two_id
''' links that id to the station id. Save failures on edits are swallowed, while failed saves of
''' added rows are rethrown and recorded.
''' </summary>
Module Properties_Pickup

    Private Birth_Date
    Private Add_Date

    ''' <summary>
    ''' Fields are 1 station adult id, 2 station person id, 3 PIN, 4 pickup id, 5 alternative
    ''' mobile, 6 alternative email, 7-8 no-contact flags, 9-12 contact option and person ids, 13
    ''' notes and 14 time stamp. The row is found by person id, while the stored stamp is read
    ''' through the translated adult id.
    ''' </summary>
    Public Sub Class_Room_Pickup_Online_Properties(ByVal New_Data() As String)

        Try

            Dim Person_id As Integer
            Dim Adult_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_Data(1)))
            Dim New_Adult_id As Integer

            Dim Pin, Pickup_ID, Alternative_Mobile, Notes As String
            Dim Contact_Mobile_Option, Contact_Mobile_Person_ID As Integer
            Dim Contact_Email_Option, Contact_Email_Person_ID As Integer
            Person_id = B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(2)))
            Pin = New_Data(3)
            Pickup_ID = New_Data(4)
            Alternative_Mobile = New_Data(5)

            Dim Alternative_Email As String = New_Data(6)
            ' When a flag converts to True, the matching option and person-id pair is left out. An
            ' insert then leaves those columns unset and an edit keeps their stored values.
            Dim Contact_Mobile_No As Boolean = True_False2(New_Data(7))
            Dim Contact_Email_No As Boolean = True_False2(New_Data(8))
            Contact_Mobile_Option = Val(New_Data(9))
            Contact_Mobile_Person_ID = Val(New_Data(10))
            Contact_Email_Option = Val(New_Data(11))
            Contact_Email_Person_ID = Val(New_Data(12))

            ' Notes are converted back through Class_Common.Convert_Notes_Back before storage;
            ' every notes field in this module goes through the same call.
            Notes = Class_Common.Convert_Notes_Back(New_Data(13))

            ' Guest_Time_Stamp and DB_Time_Stamp are shared variables, set afresh here before they
            ' are compared.
            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(14))

            DB_Time_Stamp = Properties_Time_Stamps.Get_Pickup_Online_Time_Stamp(Adult_id)

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Person_id & ";")
            If MaxRowSE = -1 Then

                ' A row is added only when get_unique_id returns -1, and New_Adult_id is not
                ' assigned anywhere else in this sub. Any other result drops the record with no
                ' row and no log entry.
                If Update_Get_Unique_Id.get_unique_id(New_Adult_id, 89) = -1 Then

                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Person_id)
                    DB_Family_Edit_Single.RowDataSE("Adult_id", New_Adult_id)
                    DB_Family_Edit_Single.RowDataSE("Notes", Notes)
                    DB_Family_Edit_Single.RowDataSE("PIN", Pin)
                    DB_Family_Edit_Single.RowDataSE("Pickup_ID", Pickup_ID)
                    DB_Family_Edit_Single.RowDataSE("Alternative_Mobile", Alternative_Mobile)
                    DB_Family_Edit_Single.RowDataSE("Time_Stamp", Guest_Time_Stamp)

                    If Contact_Mobile_No = False Then
                        DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Option", Contact_Mobile_Option)
                        DB_Family_Edit_Single.RowDataSE("Contact_Mobile_Person_ID", Contact_Mobile_Person_ID)
                    End If
                    DB_Family_Edit_Single.RowDataSE("Alternative_Email", Alternative_Email)
                    If Contact_Email_No = False Then
                        DB_Family_Edit_Single.RowDataSE("Contact_Email_Option", Contact_Email_Option)
                        DB_Family_Edit_Single.RowDataSE("Contact_Email_Person_ID", Contact_Email_Person_ID)
                    End If

                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()

                        ' Links New_Adult_id to the station's Adult_id, only once the save above
                        ' has succeeded.
                        B_Control_Centre_New_Id.Update_Class_Adult_two_id(New_Adult_id, Adult_id)
                    Catch
                        ' A failed save of the new row is rethrown to the outer handler and
                        ' recorded as error 1089.
                        Throw
                    End Try
                End If

            Else
                ' The comparison is strict. Equal stamps, for example both 15, change nothing,
                ' while a newer stamp such as 20 against 15 overwrites row 0 and is stored as the
                ' new Time_Stamp.
                If Guest_Time_Stamp > DB_Time_Stamp Then
                    DB_Family_Edit_Single.EditSE("Notes", 0, Notes)
                    DB_Family_Edit_Single.EditSE("PIN", 0, Pin)
                    DB_Family_Edit_Single.EditSE("Pickup_ID", 0, Pickup_ID)
                    DB_Family_Edit_Single.EditSE("Alternative_Mobile", 0, Alternative_Mobile)
                    If Contact_Mobile_No = False Then
                        DB_Family_Edit_Single.EditSE("Contact_Mobile_Option", 0, Contact_Mobile_Option)
                        DB_Family_Edit_Single.EditSE("Contact_Mobile_Person_ID", 0, Contact_Mobile_Person_ID)
                    End If
                    DB_Family_Edit_Single.EditSE("Alternative_Email", 0, Alternative_Email)
                    If Contact_Email_No = False Then
                        DB_Family_Edit_Single.EditSE("Contact_Email_Option", 0, Contact_Email_Option)
                        DB_Family_Edit_Single.EditSE("Contact_Email_Person_ID", 0, Contact_Email_Person_ID)
                    End If
                    DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    ' A failed save of an edit is swallowed here, so no error is recorded for it.
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch

                    End Try
                End If
            End If

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1089, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fields are 1 station adult id and 2 PIN. The PIN is written to the first row with that adult
    ''' id without any time-stamp check. If no row exists the record is dropped, and a failed save
    ''' is ignored.
    ''' </summary>
    Public Sub Class_Room_Pickup_Online_Pin(ByVal New_data() As String)

        Try

            Dim Adult_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_data(1)))
            Dim Pin As String = New_data(2)


            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE <> -1 Then
                DB_Family_Edit_Single.EditSE("PIN", 0, Pin)
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch

                End Try
            End If

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1153, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fields are 1 station adult id, 2 notes, 3 pickup id and 4 time stamp. The stamp is compared
    ''' before the table is opened, so an older or equal record never opens the row. Only Notes,
    ''' Pickup_ID and Time_Stamp change.
    ''' </summary>
    Public Sub Class_Room_Pickup_Online_Notes(ByVal New_Data() As String)

        Try

            Dim Adult_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_Data(1)))
            Dim Notes As String = Class_Common.Convert_Notes_Back(New_Data(2))
            Dim Pickup_ID As String = New_Data(3)

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(4))

            DB_Time_Stamp = Properties_Time_Stamps.Get_Pickup_Online_Time_Stamp(Adult_id)

            If Guest_Time_Stamp > DB_Time_Stamp Then

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [adult_id]=" & Adult_id & ";")
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.EditSE("Notes", 0, Notes)
                    DB_Family_Edit_Single.EditSE("Pickup_ID", 0, Pickup_ID)
                    DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch

                    End Try
                End If
            End If

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1155, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fields are 1 station adult id (translated into Person_id), 2 insert flag, 3-12 surname,
    ''' given name, title, phone, mobile, email, PIN, street, suburb and postcode, 13 date added, 14
    ''' notes, 15 pickup id and 16 time stamp.
    ''' </summary>
    Public Sub Class_Room_Pickup_Offline_Properties(ByVal New_data() As String)

        Try

            Dim Person_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_data(1)))
            Dim New_Person_id As Integer
            ' Row_Added records whether the insert path really added a row. That decides both
            ' whether the id link is made and whether a save failure is rethrown.
            Dim Row_Added As Boolean = False
            Dim Adult_id As Integer = Val(New_data(2))
            Dim Surname, Given, Title, Notes As String
            Dim Phone, Mobile, Email, PIN, Street, Suburb, Post, Pickup_ID As String
            Surname = New_data(3)
            Given = New_data(4)
            Title = New_data(5)
            Phone = New_data(6)
            Mobile = New_data(7)
            Email = New_data(8)
            PIN = New_data(9)
            Street = New_data(10)
            Suburb = New_data(11)
            Post = New_data(12)
            Dim Date_added As String = New_data(13)
            Notes = Class_Common.Convert_Notes_Back(New_data(14))
            Pickup_ID = New_data(15)

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_data(16))

            DB_Time_Stamp = Properties_Time_Stamps.Get_Pickup_Offline_Time_Stamp(Person_id)


            ' A field 2 of 1 forces the insert path. Any other value, for example 0, takes the
            ' edit path, which falls back to label 100 when no row exists for the id.
            If Adult_id = 1 Then

100:
                DB_Family_Edit_Single.OpenSE("Tbl_Sign_Parent_Offline")
                ' As in the online sub, a row is added only when get_unique_id returns -1.
                ' Otherwise Row_Added stays False and nothing is added by this sub.
                If Update_Get_Unique_Id.get_unique_id(New_Person_id, 89) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Adult_id", New_Person_id)
                    DB_Family_Edit_Single.RowDataSE("Surname", Surname)
                    DB_Family_Edit_Single.RowDataSE("Given", Given)
                    DB_Family_Edit_Single.RowDataSE("Title", Title)
                    DB_Family_Edit_Single.RowDataSE("Phone", Phone)
                    DB_Family_Edit_Single.RowDataSE("Mobile", Mobile)
                    DB_Family_Edit_Single.RowDataSE("Email", Email)
                    DB_Family_Edit_Single.RowDataSE("PIN", PIN)
                    DB_Family_Edit_Single.RowDataSE("Notes", Notes)
                    DB_Family_Edit_Single.RowDataSE("Street", Street)
                    DB_Family_Edit_Single.RowDataSE("Suburb", Suburb)
                    DB_Family_Edit_Single.RowDataSE("Post", Post)
                    DB_Family_Edit_Single.RowDataSE("added", Go_Fix_Date(Date_added))
                    DB_Family_Edit_Single.RowDataSE("Pickup_ID", Pickup_ID)
                    ' Time_Stamp is written on insert and advanced by the edit branch below.
                    DB_Family_Edit_Single.RowDataSE("Time_Stamp", Guest_Time_Stamp)

                    DB_Family_Edit_Single.UpdateRowSE()

                    Row_Added = True


                End If
                Try
                    DB_Family_Edit_Single.SaveSE()
                    ' The new id is linked to the translated Person_id only after the save
                    ' succeeded, and only if a row was added.
                    If Row_Added Then
                        B_Control_Centre_New_Id.Update_Class_Adult_two_id(New_Person_id, Person_id)
                    End If
                Catch
                    ' A save failure is rethrown to error 1085 only when a row was added. With
                    ' nothing added, it is ignored.
                    If Row_Added Then Throw
                End Try
            Else
                ' The edit path, and with it the fallback insert, runs only when the record is
                ' newer than the stored stamp. An older or equal record is dropped even if no row
                ' exists.
                If Guest_Time_Stamp > DB_Time_Stamp Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Person_id & ";")
                    ' When no row exists for this id, control jumps to the insert path above. A
                    ' newer record for an unknown person therefore still creates a row, with an id
                    ' from get_unique_id.
                    If MaxRowSE = -1 Then
                        GoTo 100
                    End If

                    DB_Family_Edit_Single.EditSE("Surname", 0, Surname)
                    DB_Family_Edit_Single.EditSE("Given", 0, Given)
                    DB_Family_Edit_Single.EditSE("Title", 0, Title)
                    DB_Family_Edit_Single.EditSE("Phone", 0, Phone)
                    DB_Family_Edit_Single.EditSE("Mobile", 0, Mobile)
                    DB_Family_Edit_Single.EditSE("Email", 0, Email)
                    DB_Family_Edit_Single.EditSE("PIN", 0, PIN)
                    DB_Family_Edit_Single.EditSE("Notes", 0, Notes)
                    DB_Family_Edit_Single.EditSE("Street", 0, Street)
                    DB_Family_Edit_Single.EditSE("Suburb", 0, Suburb)
                    DB_Family_Edit_Single.EditSE("Post", 0, Post)
                    ' The added date goes through the same Go_Fix_Date conversion as on insert.
                    DB_Family_Edit_Single.EditSE("added", 0, Go_fix_date(Date_added))
                    DB_Family_Edit_Single.EditSE("Pickup_ID", 0, Pickup_ID)
                    DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)

                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch

                    End Try
                End If
            End If

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1085, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fields are 1 station adult id and 2 PIN. This mirrors the online PIN sub against
    ''' tbl_Sign_Parent_Offline, with error 1154 for failures outside the save.
    ''' </summary>
    Public Sub Class_Room_Pickup_Offline_Pin(ByVal New_data() As String)

        Try

            Dim Adult_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_data(1)))
            Dim Pin As String = New_data(2)

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Adult_id & ";")
            If MaxRowSE <> -1 Then
                DB_Family_Edit_Single.EditSE("PIN", 0, Pin)
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch

                End Try
            End If


        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1154, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fields are 1 station adult id, 2 notes, 3 pickup id and 4 time stamp. This mirrors the
    ''' online notes sub, but reads the stored stamp through Get_Pickup_Offline_Time_Stamp and edits
    ''' tbl_Sign_Parent_Offline.
    ''' </summary>
    Public Sub Class_Room_Pickup_Offline_Notes(ByVal New_Data() As String)

        Try

            Dim Adult_id As Integer = B_Control_Centre_New_Id.Get_Class_Adult_id(Val(New_Data(1)))
            Dim Notes As String = Class_Common.Convert_Notes_Back(New_Data(2))
            Dim Pickup_ID As String = New_Data(3)

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(4))

            DB_Time_Stamp = Properties_Time_Stamps.Get_Pickup_Offline_Time_Stamp(Adult_id)

            If Guest_Time_Stamp > DB_Time_Stamp Then

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Adult_id & ";")
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.EditSE("Notes", 0, Notes)
                    DB_Family_Edit_Single.EditSE("Pickup_ID", 0, Pickup_ID)
                    DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch

                    End Try
                End If
            End If


        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1156, ex)
        End Try


    End Sub

End Module
