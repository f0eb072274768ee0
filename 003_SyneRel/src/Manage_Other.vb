Module Manage_Other
    Public Sub Manage_Pickup_ID_Records(New_Data() As String)
        ' New_Data(0 = Command, 1 = Adult_Id, 2 = Online (1) Offline (2), repeat for each record...  3 = A Pickup_Id
        ' this is called when a class sends a full set of Pickup ID reocrds

        Try
            Dim Parent_Id As Integer

            Call OpenSE("Tbl_Sign_Parent_Online")
            Call OpenSE2("Tbl_Sign_Parent_Offline")

            Dim Temp_Pickup_Id As String = ""
            Dim Temp_Who As Integer = 0

            For N_Loop As Integer = 1 To UBound(New_Data)
                If Temp_Who = 0 Then
                    Parent_Id = Get_Class_Adult_id(Val(New_Data(N_Loop)))
                    Temp_Who = 1
                ElseIf Temp_Who = 1 Then
                    Temp_Who = 2
                    Temp_Pickup_Id = New_Data(N_Loop)
                ElseIf Temp_Who = 2 Then

                    If CInt(Val(New_Data(N_Loop))) = 1 Then
                        ' online
                        Try
                            SE_LRow("adult_id=" & Str(Parent_Id))(0)("Pickup_ID") = Temp_Pickup_Id
                        Catch ex As Exception

                        End Try
                    Else
                        ' offline
                        Try
                            SE2_LRow("adult_id=" & Str(Parent_Id))(0)("Pickup_ID") = Temp_Pickup_Id
                        Catch ex As Exception

                        End Try
                    End If
                    Temp_Who = 0
                End If
60:
            Next

            Try
                Call SaveSE()
                Call SaveSE2()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Call Error_Record(1146, ex)
        End Try

    End Sub

    Public Sub Class_Delete_Pickup_ID(New_Data() As String)
        ' New_Data(0 = Command, 1 = Parent id, 2 = Online (1) or Offline older records (2), 3 = Parent/adult Pin
        ' this is called when a class auto generates a new pickup id - dont need the CIMF command

        Try
            Dim Parent As Integer = Val(New_Data(1))

            If CInt(Val(New_Data(2))) = 1 Then
                ' online
                Call OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [Adult_id]=" & Parent & ";")
            Else
                ' offline
                Call OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Parent & ";")
            End If

            If MaxRowSE > -1 Then
                Call EditSE("Pickup_ID", 0, "")
                Try
                    Call SaveSE()
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            Call Error_Record(1145, ex)
        End Try

    End Sub

    Public Sub Manage_PIN_Records(New_Data() As String)
        ' New_Data(0 = Command, 1 = Adult_Id, 2 = Online (1) Offline (2), repeat for each record...  3 = A Pin number
        ' this is called when a class sends a full set of PIN reocrds

        Try
            Dim Parent_Id As Integer

            Call OpenSE("Tbl_Sign_Parent_Online")
            Call OpenSE2("Tbl_Sign_Parent_Offline")

            Dim Temp_Pin As String = ""
            Dim Temp_Who As Integer = 0

            For N_Loop As Integer = 1 To UBound(New_Data)
                If Temp_Who = 0 Then
                    Parent_Id = Get_Class_Adult_id(Val(New_Data(N_Loop)))
                    Temp_Who = 1
                ElseIf Temp_Who = 1 Then
                    Temp_Who = 2
                    Temp_Pin = New_Data(N_Loop)
                ElseIf Temp_Who = 2 Then

                    If CInt(Val(New_Data(N_Loop))) = 1 Then
                        ' online
                        Try
                            SE_LRow("adult_id=" & Str(Parent_Id))(0)("PIN") = Temp_Pin
                        Catch ex As Exception

                        End Try
                    Else
                        ' offline
                        Try
                            SE2_LRow("adult_id=" & Str(Parent_Id))(0)("PIN") = Temp_Pin
                        Catch ex As Exception

                        End Try
                    End If
                    Temp_Who = 0
                End If
60:
            Next

            Try
                Call SaveSE()
                Call SaveSE2()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Call Error_Record(1144, ex)
        End Try

    End Sub

    Public Sub Manage_Medical_Records(New_Data() As String)
        ' New_Data(0 = Command, 1 = Person_Id, 2 = Medical ID, 3 = Text, etc
        ' called from a class when they want to modify medical records for a student

        Try
            Dim Person_Id As Integer
            Dim temp_Medical_id(305) As Integer
            Dim temp_notes(305) As String
            Dim Temp_Ref As Integer
            Dim Temp_Who As Integer
            Dim Temp_Pos As Integer

            Person_Id = Get_Correct_Person_id(Val(New_Data(1)))

            Temp_Who = 0
            Temp_Pos = 0

            For i = 2 To UBound(New_Data)
                If i > 300 Then Exit For
                If Temp_Who = 0 Then
                    ' reference
                    temp_Medical_id(Temp_Pos) = Get_Medical_Setup_id(Val(New_Data(i)))
                    Temp_Who = 1
                Else
                    ' notes
                    Temp_Who = 0
                    temp_notes(Temp_Pos) = New_Data(i)
                    Temp_Pos += 1
                End If
            Next

            Call OpenSE("SELECT * FROM [tbl_medical] WHERE [person_id]=" & Person_Id & ";")
            Call DeleteAllRowsSE()

            Temp_Ref = 1
            Temp_Pos = 0
            Do While True
                If temp_Medical_id(Temp_Pos) = 0 Then Exit Do
                Call AddRowSE()
                Call RowDataSE("M_position", Temp_Ref)
                Call RowDataSE("medical_id", temp_Medical_id(Temp_Pos))
                Call RowDataSE("person_id", Person_Id)
                Call RowDataSE("Medical_Notes", temp_notes(Temp_Pos))
                Call UpdateRowSE()
                Temp_Ref = Temp_Ref + 1
                Temp_Pos = Temp_Pos + 1
                If Temp_Pos > 305 Then Exit Do
            Loop
            Call SaveSE()

        Catch ex As Exception
            Call Error_Record(1143, ex)
        End Try

    End Sub

    Public Sub Class_Edit_Student_Records(New_Data() As String)
        ' New_Data(0 = Command, 1 = Student_Id, 2=online(1), offline(2), 3 = Date, 4 = Class reocrd id (use array not list), 5 = sign_IN, 6 = Sign_Out, 7 = Pickup_In, 8 = Pickup_Out
        ' called from a class when they want to modify their records

        Try
            Dim Student_Id, Date_Id, Class_Id As Integer
            Dim When_in, When_Out As DateTime
            Dim Pickup_In, Pickup_Out As String
            Dim Who As Integer

            Student_Id = Get_Class_Student_id(Val(New_Data(1)))
            Who = Val(New_Data(2))
            Date_Id = Get_Class_Date_ID(Go_Fix_Date(New_Data(3)))
            Class_Id = Get_Class_Record_Setup_id(Val(New_Data(4)))

            When_in = New_Data(5)
            When_Out = New_Data(6)
            Pickup_In = New_Data(7)
            Pickup_Out = New_Data(8)

            If Who = 1 Then
                ' online
                ' check if this already exists
                Call OpenSE("SELECT * FROM [Tbl_Sign_ONline] Where [Student_ID]=" & Student_Id & " AND [Class_Id] =" & Class_Id & " AND [Sign_Date_Id]= " & Date_Id & ";")
                ' MUST only find one record !!!!

                If MaxRowSE > -1 Then
                    Call EditSE("Sign_In", 0, When_in)
                    Call EditSE("Sign_Out", 0, When_Out)
                    Call EditSE("Pickup_In", 0, Pickup_In)
                    Call EditSE("Pickup_Out", 0, Pickup_Out)
                    Try
                        Call SaveSE()
                    Catch ex As Exception

                    End Try

                End If
            Else
                ' offline
                ' check if this already exists
                Call OpenSE("SELECT * FROM [Tbl_Sign_Offline] Where [Student_ID]=" & Student_Id & " AND [Class_Id] =" & Class_Id & " AND [Sign_Date_Id]= " & Date_Id & ";")
                ' MUST only find one record !!!!

                If MaxRowSE > -1 Then
                    Call EditSE("Sign_In", 0, When_in)
                    Call EditSE("Sign_Out", 0, When_Out)
                    Call EditSE("Pickup_In", 0, Pickup_In)
                    Call EditSE("Pickup_Out", 0, Pickup_Out)
                    Try
                        Call SaveSE()
                    Catch ex As Exception

                    End Try

                End If
            End If

        Catch ex As Exception
            Call Error_Record(1142, ex)
        End Try

    End Sub

    Public Sub Class_Delete_Student_Records(New_Data() As String)
        ' called when someone deletes a record in the system
        ' New_Data(0 = Command, 1 = Class reocrd id (Hopefully corrrect id on CC , 2 = Date, 3 = Student_Id, 4 = Online (1) Off (2))

        Try

            Dim Student_Id, Date_Id, Class_Id As Integer

            Class_Id = Get_Class_Record_Setup_id(Val(New_Data(1)))
            Date_Id = Get_Class_Date_ID(Go_Fix_Date(New_Data(2)))
            Student_Id = Get_Class_Student_id(Val(New_Data(3)))
            ' Temp(4) = Online (1) Off (2)

            If CInt(Val(New_Data(4))) = 1 Then
                ' online
                Call OpenSE("SELECT * FROM [Tbl_Sign_ONline] Where [Student_ID]=" & Student_Id & " AND [Class_Id] =" & Class_Id & " AND [Sign_Date_Id]= " & Date_Id & ";")
                If MaxRowSE > -1 Then
                    Call DeleteAllRowsSE()
                    Try
                        Call SaveSE()
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' offline
                Call OpenSE("SELECT * FROM [Tbl_Sign_Offline] Where [Student_ID]=" & Student_Id & " AND [Class_Id] =" & Class_Id & " AND [Sign_Date_Id]= " & Date_Id & ";")
                If MaxRowSE > -1 Then
                    Call DeleteAllRowsSE()
                    Try
                        Call SaveSE()
                    Catch ex As Exception

                    End Try
                End If
            End If


        Catch ex As Exception
            Call Error_Record(1141, ex)
        End Try

    End Sub

    Public Sub Class_Delete_PIN(New_Data() As String)
        ' New_Data(0 = Command, 1 = Adult_id, 2 = Online (1) Offline (2)
        ' this is called when a class auto generates a new PIN ID - dont need the CIPF command

        Try
            Dim Parent As Integer = Val(New_Data(1))

            If CInt(Val(New_Data(2))) = 1 Then
                ' online
                Call OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [Adult_id]=" & Parent & ";")
            Else
                ' offline
                Call OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Parent & ";")
            End If

            If MaxRowSE > -1 Then
                Call EditSE("PIN", 0, "")
                Try
                    Call SaveSE()
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            Call Error_Record(1140, ex)
        End Try

    End Sub

End Module
