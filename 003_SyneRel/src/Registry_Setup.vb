''' <summary>
''' Applies registry setup changes from unpacked update files to local tables. Check_Registry_Setup
''' reads a file line by line. Each ☺-separated line picks one of six setup tables and maps its
''' source id to a local id through B_Control_Centre_New_Id. It then edits, deletes or adds a row
''' through the shared DB_Family_Edit_Single editor. Check_Registry_Options_Setup copies a single
''' line of values into row 0 of the options table. Both read from Update_Unpack_Folder and fill the
''' shared New_Data buffer, and on success each writes a message to Process_Records at
''' Process_postion and advances it.
''' </summary>
Module Registry_Setup
    Public Sub Check_Registry_Setup(ByVal User_Name As String, ByVal File_Name As String)
        ' These are declared outside the read loop. When a line's table type is outside 0 to 5,
        ' the table, the column names and the mapped id from the previous line are reused; on the
        ' first line they stay empty and xx_View stays 0.
        Dim Table_Name As String = ""
        Dim Index_Name As String = ""
        Dim Item_Name As String = ""
        Dim Run_out As Integer
        Dim Identifier As Integer
        Dim xx_View As Integer
        Dim Unique_ID As Integer
        Try
            Dim MyStream As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While (MyStream.Peek() <> -1)
                Try
                    ' The fields are: 0 action, 1 table type, 2 source record id, 3 item text, 4
                    ' position, 5 key for a new unique id. For example, 1☺3☺42☺Choir☺2 edits the
                    ' sponsor row whose index matches the local id mapped from 42, setting Sponsor
                    ' to Choir and Position1 to 2.
                    New_Data = MyStream.ReadLine.Split("☺")
                    ' Val turns a blank or non-numeric field into 0, so such an action matches no
                    ' case below and the line changes nothing.
                    Identifier = Val(New_Data(0))
                    Run_out = Val(New_Data(1))
                    Select Case Run_out
                        Case 0
                            Table_Name = "Tbl_Registry_Commitment_setup"
                            Index_Name = "Commitment_id"
                            Item_Name = "Commitment"
                            xx_View = B_Control_Centre_New_Id.Get_Commitment_List_Record_Setup_id(Val(New_Data(2)))
                        Case 1
                            Table_Name = "Tbl_Registry_Location_setup"
                            Index_Name = "Location_id"
                            Item_Name = "Location"
                            xx_View = B_Control_Centre_New_Id.Get_Location_Record_Setup_id(Val(New_Data(2)))
                        Case 2
                            Table_Name = "Tbl_Registry_Officiating_setup"
                            Index_Name = "Officiating_id"
                            Item_Name = "Officiating"
                            xx_View = B_Control_Centre_New_Id.Get_Officiating_Record_Setup_id(Val(New_Data(2)))
                        Case 3
                            Table_Name = "Tbl_Registry_Sponsor_setup"
                            Index_Name = "Sponsor_id"
                            Item_Name = "Sponsor"
                            xx_View = B_Control_Centre_New_Id.Get_Sponsor_Record_Setup_id(Val(New_Data(2)))
                        Case 4
                            Table_Name = "Tbl_Registry_Director_setup"
                            Index_Name = "Director_id"
                            Item_Name = "Director"
                            xx_View = B_Control_Centre_New_Id.Get_Director_Record_Setup_id(Val(New_Data(2)))
                        Case 5
                            Table_Name = "Tbl_Registry_Interment_setup"
                            Index_Name = "Interment_id"
                            Item_Name = "Interment"
                            xx_View = B_Control_Centre_New_Id.Get_Interment_Record_Setup_id(Val(New_Data(2)))
                    End Select
                    ' The table is opened for every line, even when the action matches no case.
                    DB_Family_Edit_Single.OpenSE(Table_Name)
                    Select Case Identifier
                        Case 1
                            ' Action 1 scans rows 0 to MaxRowSE for the first row whose index
                            ' column equals the mapped id. Only that row is edited and saved; an
                            ' error on one row is logged and the scan goes on.
                            For j = 0 To MaxRowSE
                                Try
                                    If DB_Family_Edit_Single.ViewSE(Index_Name, j) = xx_View Then
                                        DB_Family_Edit_Single.EditSE(Item_Name, j, New_Data(3))
                                        DB_Family_Edit_Single.EditSE("Position1", j, Val(New_Data(4)))
                                        DB_Family_Edit_Single.SaveSE()
                                        Exit For
                                    End If
                                Catch ex As Exception
                                    X_Common_Modulevb.Error_Record(264, ex)
                                End Try
                            Next
                        Case 2
                            ' Action 2 uses the same scan but removes the first matching row only.
                            For j = 0 To MaxRowSE
                                Try
                                    If DB_Family_Edit_Single.ViewSE(Index_Name, j) = xx_View Then
                                        DB_Family_Edit_Single.DeleteRowSE(j)
                                        DB_Family_Edit_Single.SaveSE()
                                        Exit For
                                    End If
                                Catch ex As Exception
                                    X_Common_Modulevb.Error_Record(265, ex)
                                End Try
                            Next
                        Case 3
                            Try
                                ' Action 3 adds a row only when Get_unique_id returns -1, and
                                ' writes Unique_ID as the new row's index value. Any other return
                                ' adds nothing.
                                If Update_Get_Unique_Id.Get_unique_id(Unique_ID, Val(New_Data(5))) = -1 Then
                                    DB_Family_Edit_Single.AddRowSE()
                                    DB_Family_Edit_Single.RowDataSE(Item_Name, New_Data(3))
                                    DB_Family_Edit_Single.RowDataSE("Position1", Val(New_Data(4)))
                                    DB_Family_Edit_Single.RowDataSE(Index_Name, Unique_ID)
                                    DB_Family_Edit_Single.UpdateRowSE()
                                    ' Records Unique_ID against source id New_Data(2) through the
                                    ' Update call that matches the table type chosen above.
                                    Select Case Run_out
                                        Case 0
                                            B_Control_Centre_New_Id.Update_Commitment_List_Record_two_id(Unique_ID, Val(New_Data(2)))
                                        Case 1
                                            B_Control_Centre_New_Id.Update_Location_Record_two_id(Unique_ID, Val(New_Data(2)))
                                        Case 2
                                            B_Control_Centre_New_Id.Update_Officiating_Record_two_id(Unique_ID, Val(New_Data(2)))
                                        Case 3
                                            B_Control_Centre_New_Id.Update_Sponsor_Record_two_id(Unique_ID, Val(New_Data(2)))
                                        Case 4
                                            B_Control_Centre_New_Id.Update_Director_Record_two_id(Unique_ID, Val(New_Data(2)))
                                        Case 5
                                            B_Control_Centre_New_Id.Update_Interment_Record_two_id(Unique_ID, Val(New_Data(2)))
                                    End Select
                                    DB_Family_Edit_Single.SaveSE()
                                End If
                            Catch ex As Exception
                                X_Common_Modulevb.Error_Record(266, ex)
                            End Try
                    End Select
                Catch ex As Exception
                    ' A line that fails, for example one with too few fields, is logged with code
                    ' 267, and reading continues with the next line.
                    X_Common_Modulevb.Error_Record(267, ex)
                End Try
            Loop
            MyStream.Close()
            MyStream.Dispose()
            ' This is reached only if the whole file was read without an outer exception.
            Process_Records(Process_postion) = "Registry Setup - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            X_Common_Modulevb.Error_Record(268, ex)
        End Try
    End Sub
    Public Sub Check_Registry_Options_Setup(User_Name As String, File_Name As String)
        Try
            Using MyStream As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            ' Only the first line is read. Its values 0 to 6 go in order to the seven option
            ' columns of row 0.
            New_Data = MyStream.ReadLine.Split("☺")
            Try
                DB_Family_Edit_Single.OpenSE("tbl_registry_options")
                DB_Family_Edit_Single.EditSE("Registry_Auto_Save", 0, Val(New_Data(0)))
                DB_Family_Edit_Single.EditSE("Registry_Commitment_Move", 0, Val(New_Data(1)))
                DB_Family_Edit_Single.EditSE("Registry_Marriage_Move", 0, Val(New_Data(2)))
                DB_Family_Edit_Single.EditSE("Registry_Funeral_Move", 0, Val(New_Data(3)))
                DB_Family_Edit_Single.EditSE("Registry_Commitment_Load", 0, Val(New_Data(4)))
                DB_Family_Edit_Single.EditSE("Registry_Marriage_Load", 0, Val(New_Data(5)))
                DB_Family_Edit_Single.EditSE("Registry_Funeral_Load", 0, Val(New_Data(6)))
            Catch ex As Exception
                X_Common_Modulevb.Error_Record(269, ex)
            End Try
            ' This runs outside the inner Try, so if an EditSE fails partway, the columns already
            ' edited are still saved.
            DB_Family_Edit_Single.SaveSE()
            MyStream.Close()
            MyStream.Dispose()
            Process_Records(Process_postion) = "Registry Options Setup - Updated by " & User_Name
            Process_postion += 1
            End Using
        Catch ex As Exception
            X_Common_Modulevb.Error_Record(270, ex)
        End Try
    End Sub
End Module
