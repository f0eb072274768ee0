Imports System.IO
''' <summary>
''' The birthday, individual date and family date alert tables are handled alike, each replaced as a
''' whole from a device file.
''' </summary>
Module Date_Alert

    ''' <summary>
    ''' File layout is an action line, a time stamp line, a base id line, then one ☺-separated
    ''' settings row per line. Rows are applied only when the device stamp is newer than the stored
    ''' one or the action is "Delete".
    ''' </summary>
    Public Sub Check_Alert_Date_Birthdate(ByVal User_Name As String, ByVal File_Name As String)
        ' Setting Changes to the new way the Day is Noted. Will only update if the information is new and the Time Stamp has changed. 
        ' File_Name Must be opened and sent over to be used.
        ' all changed are save to the process tracker to record the change of setting.

        ' ' forumla for Each change in settings that is not a delete. 
        ' alert_Name_id, set_string, filter, Email, description
        ' Open Current database. 
        Dim A_CL As Integer = 0
        Dim Rt_Act As String
        Dim set_record As Integer

        Dim FH1 As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
        Try
            ' An empty file ends here at once, leaving the table and the process log untouched.
            Do While (FH1.Peek() <> -1)
                ' first line will have no delimations marks. 
                If A_CL = 0 Then
                    ' Set to -1 so the three header lines are read only on the first pass.
                    A_CL = -1
                    Rt_Act = FH1.ReadLine
                    Dim Time_stamp_String As String = FH1.ReadLine
                    Dim Base_Id As Integer = Val(FH1.ReadLine)

                    Guest_Time_Stamp = Get_Guest_Time_Stamp(Time_stamp_String)
                    DB_Time_Stamp = Get_Date_Alert_BirthDate()
                    ' The stamp must be strictly newer, so equal stamps are ignored. A "Delete"
                    ' applies whatever the stamps are.
                    If Guest_Time_Stamp > DB_Time_Stamp Or Rt_Act = "Delete" Then
                        OpenSE("Tbl_Alerts_Birthday")
                        ' Clearing before the rows are added makes the file a full replacement,
                        ' not a merge.
                        DeleteAllRowsSE()
                        ' set change flag. 
                        set_record = -1
                        ' on delete exit 
                        If Rt_Act = "Delete" Then
                            ' compined Table 
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(501, ex)
                            End Try

                            ' Stops reading, so any lines after the header are ignored. set_record
                            ' is already -1, so the delete is still logged.
                            Exit Do
                        End If
                    Else
                        ' if no match then exit.
                        Exit Do
                    End If

                Else
                    ' Val turns non-numeric text into 0; for example, Val("7x") is 7 and Val("")
                    ' is 0. Fields 1 to 11 are read here, and field 0 is not used for birthdays.
                    New_Data = FH1.ReadLine.Split("☺")
                    clean_data()
                    AddRowSE()
                    ' Birthday rows are always stored as active, whatever the file says.
                    RowDataSE("Active", True)
                    RowDataSE("days", Val(New_Data(1)))

                    RowDataSE("In_Active", Val(New_Data(2)))
                    RowDataSE("In_Privacy", Val(New_Data(3)))
                    RowDataSE("In_Prospect", Val(New_Data(4)))
                    RowDataSE("In_Archive", Val(New_Data(5)))
                    RowDataSE("In_Contacts", Val(New_Data(6)))
                    RowDataSE("In_Deceased", Val(New_Data(7)))

                    RowDataSE("Fam_Active", Val(New_Data(8)))
                    RowDataSE("Fam_Privacy", Val(New_Data(9)))
                    RowDataSE("Fam_Prospect", Val(New_Data(10)))
                    RowDataSE("Fam_Archive", Val(New_Data(11)))

                    UpdateRowSE()
                    Try
                        ' Each row is saved as it is added, so rows already saved stay if a later
                        ' line fails.
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(502, ex)
                    End Try
                End If

            Loop
            FH1.Close()
            FH1.Dispose()

            ' Only a replace or a delete is logged. Process_postion moves on so the next entry
            ' does not overwrite this one.
            If set_record = -1 Then
                Process_Records(Process_postion) = "Date Alert - Birth Date Setup Change - Updated by " & User_Name
                Process_postion += 1
            End If
        Catch ex As Exception
            ' Error in reading file. 
            FH1.Close()
            FH1.Dispose()
            ' An error stops the rest of the file. Rows saved before it stay in the table, and no
            ' change is logged.
            Error_Record(503, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout and rules as the birthday handler, on Tbl_Alerts_in_Date. Field 0 is translated
    ''' through Get_In_date_Setup_id before storing.
    ''' </summary>
    Public Sub Check_Alert_Date_Individual(ByVal User_Name As String, ByVal File_Name As String)

        'File_Name used to locate the change file using update flow

        'process_record are saved to the last text entry box if change have happened. 

        Dim A_CL As Integer = 0
        Dim Rt_Act As String
        Dim set_record As Integer

        Dim FH1 As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
        Try
            Do While (FH1.Peek() <> -1)
                ' first line will have no delimations marks. 
                If A_CL = 0 Then
                    A_CL = -1
                    Rt_Act = FH1.ReadLine
                    Dim Time_stamp_String As String = FH1.ReadLine
                    Dim Base_Id As Integer = Val(FH1.ReadLine)

                    Guest_Time_Stamp = Get_Guest_Time_Stamp(Time_stamp_String)
                    DB_Time_Stamp = Get_Date_Alert_In_date()
                    If Guest_Time_Stamp > DB_Time_Stamp Or Rt_Act = "Delete" Then
                        OpenSE("Tbl_Alerts_in_Date")
                        DeleteAllRowsSE()
                        set_record = -1
                        ' where chaning and not deleting, deleting leave a flag of < zero 
                        If Rt_Act = "Delete" Then
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(504, ex)
                            End Try
                            Exit Do
                        End If
                    Else
                        ' if no match then exit.
                        Exit Do
                    End If

                Else
                    New_Data = FH1.ReadLine.Split("☺")
                    clean_data()
                    AddRowSE()

                    RowDataSE("in_date_id", Get_In_date_Setup_id(Val(New_Data(0))))

                    RowDataSE("days", Val(New_Data(1)))

                    RowDataSE("In_Active", Val(New_Data(2)))
                    RowDataSE("In_Privacy", Val(New_Data(3)))
                    RowDataSE("In_Prospect", Val(New_Data(4)))
                    RowDataSE("In_Archive", Val(New_Data(5)))
                    RowDataSE("In_Contacts", Val(New_Data(6)))
                    RowDataSE("In_Deceased", Val(New_Data(7)))

                    RowDataSE("Fam_Active", Val(New_Data(8)))
                    RowDataSE("Fam_Privacy", Val(New_Data(9)))
                    RowDataSE("Fam_Prospect", Val(New_Data(10)))
                    RowDataSE("Fam_Archive", Val(New_Data(11)))

                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(505, ex)
                    End Try
                End If

            Loop

            FH1.Close()
            FH1.Dispose()

            If set_record = -1 Then
                Process_Records(Process_postion) = "Date Alert - Individual Date Setup Change - Updated by " & User_Name
                Process_postion += 1
            End If

        Catch ex As Exception
            ' one of the file is not there, or did not save error change form accept update. 
            FH1.Close()
            FH1.Dispose()
            Error_Record(506, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout and rules again, on the family date table, with field 0 translated through
    ''' Get_Family_Date_Setup_id.
    ''' </summary>
    Public Sub Check_Alert_Date_Family(ByVal User_Name As String, ByVal File_Name As String)

        'process_record are saved to the last text entry box if change have happened. 

        Dim A_CL As Integer = 0
        Dim Rt_Act As String
        Dim set_record As Integer

        Dim FH1 As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
        Try
            Do While (FH1.Peek() <> -1)
                ' first line will have no delimations marks. 
                If A_CL = 0 Then
                    A_CL = -1
                    Rt_Act = FH1.ReadLine
                    Dim Time_stamp_String As String = FH1.ReadLine
                    Dim Base_Id As Integer = Val(FH1.ReadLine)

                    Guest_Time_Stamp = Get_Guest_Time_Stamp(Time_stamp_String)
                    DB_Time_Stamp = Get_Date_Alert_Family_date()
                    If Guest_Time_Stamp > DB_Time_Stamp Or Rt_Act = "Delete" Then
                        OpenSE("Tbl_Alerts_family_Date")
                        DeleteAllRowsSE()
                        set_record = -1
                        ' where chaning and not deleting, deleting leave a flag of < zero 
                        If Rt_Act = "Delete" Then
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(507, ex)
                            End Try
                            Exit Do
                        End If
                    Else
                        ' if no match then exit.
                        Exit Do
                    End If
                Else
                    New_Data = FH1.ReadLine.Split("☺")
                    clean_data()
                    AddRowSE()
                    RowDataSE("family_date_id", Get_Family_Date_Setup_id(Val(New_Data(0))))
                    RowDataSE("days", Val(New_Data(1)))
                    RowDataSE("In_Active", Val(New_Data(2)))
                    RowDataSE("In_Privacy", Val(New_Data(3)))
                    RowDataSE("In_Prospect", Val(New_Data(4)))
                    RowDataSE("In_Archive", Val(New_Data(5)))
                    RowDataSE("In_Contacts", Val(New_Data(6)))
                    RowDataSE("In_Deceased", Val(New_Data(7)))

                    RowDataSE("Fam_Active", Val(New_Data(8)))
                    RowDataSE("Fam_Privacy", Val(New_Data(9)))
                    RowDataSE("Fam_Prospect", Val(New_Data(10)))
                    RowDataSE("Fam_Archive", Val(New_Data(11)))

                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(508, ex)
                    End Try
                End If

            Loop

            FH1.Close()
            FH1.Dispose()

            If set_record = -1 Then
                Process_Records(Process_postion) = "Date Alert - Family Date Setup Change - Updated by " & User_Name
                Process_postion += 1
            End If

        Catch ex As Exception
            ' one of the file is not there, or did not save error change form accept update. 
            FH1.Close()
            FH1.Dispose()
            Error_Record(509, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stamp from row 0 only. An empty table or any error returns the fixed early date
    ''' below, so any real device stamp counts as newer.
    ''' </summary>
    Public Function Get_Date_Alert_BirthDate() As Date
        Try
            OpenSE("Tbl_Alerts_Birthday")
            If MaxRowSE > -1 Then
                Get_Date_Alert_BirthDate = ViewSE("Time_Stamp", 0)
                Exit Function
            End If
        Catch ex As Exception
            Return New Date(1900, 1, 1, 0, 0, 1)
        End Try
        Return New Date(1900, 1, 1, 0, 0, 1)

    End Function

    Public Function Get_Date_Alert_In_date() As Date
        Try
            OpenSE("Tbl_Alerts_in_Date")
            If MaxRowSE > -1 Then
                Get_Date_Alert_In_date = ViewSE("Time_Stamp", 0)
                Exit Function
            End If
        Catch ex As Exception
            Return New Date(1900, 1, 1, 0, 0, 1)
        End Try
        Return New Date(1900, 1, 1, 0, 0, 1)
    End Function

    Public Function Get_Date_Alert_Family_date() As Date
        Try
            OpenSE("Tbl_Alerts_Family_Date")
            If MaxRowSE > -1 Then
                Get_Date_Alert_Family_date = ViewSE("Time_Stamp", 0)
                Exit Function
            End If
        Catch ex As Exception
            Return New Date(1900, 1, 1, 0, 0, 1)
        End Try
        Return New Date(1900, 1, 1, 0, 0, 1)
    End Function

    ''' <summary>
    ''' Re-stamps every row with the current time, so device files with older stamps no longer pass
    ''' the newer-than check. An empty table is left as is and keeps reporting the early default.
    ''' </summary>
    Public Sub Cloud_Date_Birthdate_New_TimeStamp()
        ' take the current time stamp and make Cloud Guests Thier data base is not good for them.
        Try
            OpenSE("Tbl_Alerts_Birthday")
            If MaxRowSE > -1 Then
                For X = 0 To MaxRowSE
                    EditSE("Time_Stamp", X, Now())
                Next
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(510, ex)
        End Try

    End Sub

    Public Sub Cloud_Date_In_New_TimeStamp()
        ' take the current time stamp and make Cloud Guests Thier data base is not good for them.
        Try
            OpenSE("Tbl_Alerts_In_Date")
            If MaxRowSE > -1 Then
                For X = 0 To MaxRowSE
                    EditSE("Time_Stamp", X, Now())
                Next
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(511, ex)
        End Try

    End Sub

    Public Sub Cloud_Date_Family_New_TimeStamp()
        ' take the current time stamp and make Cloud Guests Thier data base is not good for them.
        Try
            OpenSE("Tbl_Alerts_Family_Date")
            If MaxRowSE > -1 Then
                For X = 0 To MaxRowSE
                    EditSE("Time_Stamp", X, Now())
                Next
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(512, ex)
        End Try

    End Sub

End Module
