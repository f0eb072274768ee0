''' <summary>
''' Applies referee change files from Update_Unpack_Folder to the local referee tables through the
''' shared SE helpers and records each one in Process_Records. The delete routine maps one incoming
''' id to a local id and removes the matching referee records, but only if the id was read. The main
''' routine reads a nine-line header of ids, date and contact fields, then treats the rest of the
''' file as notes. Action 1 inserts a person/compliance pairing, a record and a details row. Action
''' 2 overwrites the existing record and details, and other values, including 0 after a read error
''' in the loop, write nothing.
''' </summary>
Module ChildSafe_Referee
    Public Sub Check_CarePlus_Referee_Deleted(User_Name As String, File_Name As String)

        Dim Local_ID As Integer
        Dim ID_Read As Boolean

        Try
            Using SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            ' Val turns the first line into a number, giving 0 for non-numeric text, before it is
            ' mapped to the local referee id.
            Local_ID = Get_Correct_Careplus_Referee_Setup_id(Val(SR.ReadLine))
            ' This is set only after a successful read, so an unreadable file skips the delete
            ' instead of deleting by id 0.
            ID_Read = True

            SR.Close()
            SR.Dispose()
            End Using
        Catch Ex As Exception
            Error_Record(123, Ex)
        End Try

        Try
            If ID_Read Then
            OpenSE("SELECT * FROM [tbl_Careplus_referee_records] WHERE [referee_id]=" & Local_ID & ";")
            DeleteAllRowsSE()
            SaveSE()
            End If
        Catch Ex As Exception
            Error_Record(124, Ex)
        End Try

        ' Logged even when the read or the delete failed.
        Process_Records(Process_postion) = "Child Safe Referee Deleted - Updated by " & User_Name
        Process_postion += 1
    End Sub
    Public Sub Check_CarePlus_Referee(User_Name As String, File_Name As String)
        'referee function :-)
        Dim MyNotes As String = ""
        Dim Local_February_id As Integer
        Dim Action_Required As Integer
        Dim Header_Read As Integer

        Dim Local_given_name As String = ""
        Dim Local_surname As String = ""
        Dim Local_Address As String = ""
        Dim Local_Phone As String = ""

        Dim Local_Compliance_id As Integer
        Dim Careplus_Quality_Step As Integer
        Dim Local_Referee_Date As Date
        Dim Local_Unique_ID As Integer

        'Read the header file to see what we are doing
        Try
            Dim SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            Try
                Do While SR.Peek <> -1
                    If Header_Read = 0 Then
                        Header_Read = -1
                        ' Header order is action, incoming id, person id, compliance setup id,
                        ' referee date, given name, surname, phone and address. Phone comes before
                        ' address in the file.
                        Action_Required = Val(SR.ReadLine)
                        Local_February_id = Val(SR.ReadLine)
                        Local_Compliance_id = Get_Correct_Person_id(Val(SR.ReadLine))
                        Careplus_Quality_Step = Get_Careplus_Compliance_Setup_id(Val(SR.ReadLine))
                        Local_Referee_Date = Go_Fix_Date(SR.ReadLine)
                        Local_given_name = SR.ReadLine
                        Local_surname = SR.ReadLine
                        Local_Phone = SR.ReadLine
                        Local_Address = SR.ReadLine
                    Else
                        ' Every line after the header becomes part of the notes, each followed by
                        ' Carriage_R.
                        MyNotes = MyNotes & SR.ReadLine & Carriage_R
                    End If
                Loop


                ' A notes value of just one blank line (two characters containing vbCr) is
                ' cleared, so no Notes value is written on insert and an edit blanks it.
                If Len(MyNotes) = 2 Then
                    If InStr(MyNotes, vbCr) > 0 Then
                        MyNotes = ""
                    End If
                End If
            Catch Ex As Exception
                Error_Record(125, Ex)
                ' Forcing 0 stops both action branches, so a partly read file writes nothing.
                Action_Required = 0
            End Try


            SR.Close()
            SR.Dispose()
        Catch Ex As Exception
            Error_Record(126, Ex)
        End Try

        Try
            If Action_Required = 1 Then

                OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & Careplus_Quality_Step & " AND [person_id] =" & Local_Compliance_id & ";")
                ' MaxRowSE of -1 is treated as an empty result, so the person/compliance pair is
                ' added only once.
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    UpdateRowSE()
                    SaveSE()
                End If

                OpenSE("tbl_Careplus_referee_records")
                If get_unique_id(Local_Unique_ID, 43) = -1 Then
                    AddRowSE()
                    RowDataSE("referee_id", Local_Unique_ID)
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    RowDataSE("referee_date", Local_Referee_Date)


                    UpdateRowSE()
                    SaveSE()

                    ' Links the new local id to the incoming id; the edit branch and the delete
                    ' routine find the row by passing that id to
                    ' Get_Correct_Careplus_Referee_Setup_id.
                    Update_Careplus_Referee_Setup_two_id(Local_Unique_ID, Local_February_id)
                End If

                ' The details row is added for every action-1 file, keyed by Local_Unique_ID,
                ' outside the check above.
                OpenSE("tbl_Careplus_referee_details")
                AddRowSE()
                RowDataSE("referee_id", Local_Unique_ID)

                ' Each contact field is stored only when non-empty, so blank header lines leave
                ' the column at its default.
                If Len(Local_given_name) > 0 Then
                    RowDataSE("given_name", Local_given_name)
                End If

                If Len(Local_surname) > 0 Then
                    RowDataSE("surname", Local_surname)
                End If

                If Len(Local_Phone) > 0 Then
                    RowDataSE("phone", Local_Phone)
                End If

                If Len(Local_Address) > 0 Then
                    RowDataSE("Address", Local_Address)
                End If

                If Len(MyNotes) > 0 Then
                    RowDataSE("Notes", MyNotes)
                End If

                UpdateRowSE()
                SaveSE()
            End If

            If Action_Required = 2 Then

                ' Only row 0 of each result is edited, and the same mapping is repeated for the
                ' details query.
                OpenSE("SELECT * FROM [tbl_Careplus_referee_records] WHERE [referee_id]=" & Get_Correct_Careplus_Referee_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    EditSE("referee_date", 0, Local_Referee_Date)
                    SaveSE()
                End If

                OpenSE("SELECT * FROM [tbl_Careplus_referee_details] WHERE [referee_id]=" & Get_Correct_Careplus_Referee_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    ' All contact fields and notes are overwritten, even with empty strings, so an
                    ' edit can clear them.
                    EditSE("given_name", 0, Local_given_name)
                    EditSE("surname", 0, Local_surname)
                    EditSE("phone", 0, Local_Phone)
                    EditSE("Address", 0, Local_Address)
                    EditSE("Notes", 0, MyNotes)
                End If

                ' Called whether or not a details row matched.
                SaveSE()
            End If
        Catch Ex As Exception
            Error_Record(127, Ex)
        End Try

        ' Runs for every call, including when the file or database steps logged errors.
        Process_Records(Process_postion) = "Child Safe Referee - Updated by " & User_Name
        Process_postion += 1
    End Sub
End Module
