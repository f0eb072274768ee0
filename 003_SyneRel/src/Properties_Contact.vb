''' <summary>
''' Upserts contact data carried by update records. Each sub passes the incoming ids through a
''' B_Control_Centre_New_Id lookup and queries for an existing row. It then overwrites the first
''' matched row's fields, or adds a new row, and saves. Personal details use the SE2 edit helpers
''' with their MaxRowSE2 counter, while address and suburb use the SE helpers with MaxRowSE, so the
''' two kinds of edit keep separate open state. A failed save in any sub reaches that sub's outer
''' handler and is recorded under its own error number.
''' </summary>
Module Properties_Contact

    ''' <summary>
    ''' Fields are 1 station person id, 2 mobile, 3 personal email, 4 business phone and 5 business
    ''' email. For example, a field 1 of "15" is looked up through Get_Correct_Person_id(15), and
    ''' the result keys both the query and any new row.
    ''' </summary>
    Public Sub Class_Room_Contact_Personal_Properties(ByVal New_Data() As String)

        Try

            Dim Person_id As Integer = B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(1)))
            Dim Mobile_Phone As String = New_Data(2)
            Dim Personal_Email As String = New_Data(3)
            Dim Business_Phone As String = New_Data(4)
            Dim Business_Email As String = New_Data(5)

            DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [tbl_personal_details] WHERE [Person_ID]=" & Person_id & ";")
            ' When the query found a row (MaxRowSE2 above -1), only row 0 is edited, so any
            ' further rows with the same Person_ID keep their old values.
            If MaxRowSE2 > -1 Then
                DB_Family_Edit_Single2.EditSE2("Mobile_Phone", 0, Mobile_Phone)
                DB_Family_Edit_Single2.EditSE2("Personal_Email", 0, Personal_Email)
                DB_Family_Edit_Single2.EditSE2("Business_Phone", 0, Business_Phone)
                DB_Family_Edit_Single2.EditSE2("Business_Email", 0, Business_Email)
            Else
                ' The new row is keyed by the translated Person_ID, so a later record for the same
                ' person takes the edit branch instead of adding a second row.
                DB_Family_Edit_Single2.AddRowSE2()
                DB_Family_Edit_Single2.RowDataSE2("Person_Id", Person_id)
                DB_Family_Edit_Single2.RowDataSE2("Mobile_Phone", Mobile_Phone)
                DB_Family_Edit_Single2.RowDataSE2("Personal_Email", Personal_Email)
                DB_Family_Edit_Single2.RowDataSE2("Business_Phone", Business_Phone)
                DB_Family_Edit_Single2.RowDataSE2("Business_Email", Business_Email)
                DB_Family_Edit_Single2.UpdateRowSE2()
            End If
            ' A failed save is passed to the outer handler, so error 1066 is recorded for
            ' it.
            Try
                DB_Family_Edit_Single2.SaveSE2()
            Catch
                Throw

            End Try

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1066, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fields are 1 station surname id, 2-5 street lines, state and country, 6 phone, 7 family
    ''' mobile and 8 family email. The tbl_address row for that surname id is edited or added in the
    ''' same way as personal details.
    ''' </summary>
    Public Sub Class_Room_Contact_Address_Properties(ByVal New_Data() As String)

        Try

            Dim Surname_id As Integer = B_Control_Centre_New_Id.Get_Correct_Surname_id(Val(New_Data(1)))
            Dim res_street As String = New_Data(2)
            Dim res_street2 As String = New_Data(3)
            Dim res_state As String = New_Data(4)
            Dim res_country As String = New_Data(5)
            Dim phone As String = New_Data(6)
            Dim family_Mobile As String = New_Data(7)
            Dim family_Email As String = New_Data(8)

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_address] WHERE [surname_id]=" & Surname_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("res_street", 0, res_street)
                DB_Family_Edit_Single.EditSE("res_street2", 0, res_street2)
                DB_Family_Edit_Single.EditSE("res_state", 0, res_state)
                DB_Family_Edit_Single.EditSE("res_country", 0, res_country)
                DB_Family_Edit_Single.EditSE("phone", 0, phone)
                DB_Family_Edit_Single.EditSE("family_Mobile", 0, family_Mobile)
                DB_Family_Edit_Single.EditSE("family_Email", 0, family_Email)
            Else
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("surname_id", Surname_id)
                DB_Family_Edit_Single.RowDataSE("res_street", res_street)
                DB_Family_Edit_Single.RowDataSE("res_street2", res_street2)
                DB_Family_Edit_Single.RowDataSE("res_state", res_state)
                DB_Family_Edit_Single.RowDataSE("res_country", res_country)
                DB_Family_Edit_Single.RowDataSE("phone", phone)
                DB_Family_Edit_Single.RowDataSE("family_Mobile", family_Mobile)
                DB_Family_Edit_Single.RowDataSE("family_Email", family_Email)
                DB_Family_Edit_Single.UpdateRowSE()
            End If

            ' Rethrowing sends a failed save to error 1095 below instead of letting it pass
            ' unrecorded.
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch
                Throw

            End Try

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1095, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fields are 1 station surname id, 2 station suburb id and 3 postcode. Both ids are translated
    ''' before use, the suburb id through Get_Suburb_Record_Setup_id.
    ''' </summary>
    Public Sub Class_Room_Contact_Address_Suburb_Properties(ByVal New_Data() As String)

        Try

            Dim Surname_id As Integer = B_Control_Centre_New_Id.Get_Correct_Surname_id(Val(New_Data(1)))
            Dim Suburb_id As Integer = B_Control_Centre_New_Id.Get_Suburb_Record_Setup_id(Val(New_Data(2)))
            Dim postcode_var As String = New_Data(3)

            ' Only rows with Type 1 are matched, and a new row is written with Type 1. Repeated
            ' records for the same surname therefore update that row instead of adding another.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Suburb] WHERE [surname_id]=" & Surname_id & " AND Type =1;")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("postcode_var", 0, postcode_var)
                DB_Family_Edit_Single.EditSE("Suburb_ID", 0, Suburb_id)
            Else
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Surname_ID", Surname_id)
                DB_Family_Edit_Single.RowDataSE("Type", 1)
                DB_Family_Edit_Single.RowDataSE("postcode_var", postcode_var)
                DB_Family_Edit_Single.RowDataSE("Suburb_ID", Suburb_id)
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch
                Throw

            End Try

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1099, ex)
        End Try


    End Sub


End Module
