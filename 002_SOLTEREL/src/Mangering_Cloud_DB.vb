Imports System.IO

Module Mangering_Cloud_DB
    Public Function Cloud_On_Line_Status()
        Dim reader As StreamReader
        Dim Server_On_Line_Till As Double
        Dim Server_Current_Time_date As Date
        Dim Server_Current_Time As Double


        Try
            If System.IO.File.Exists(Drop_Box_folder & "Church_Online.dat") = True Then
                reader = New StreamReader(Drop_Box_folder & "Church_Online.dat")

                ' The first line is a UTC OLE Automation date; a non-numeric line reads as 0 and
                ' counts as offline.
                Server_On_Line_Till = Val(reader.ReadLine())
                Server_Current_Time_date = DateTime.Now
                Server_Current_Time_date = Server_Current_Time_date.ToUniversalTime
                Server_Current_Time = Server_Current_Time_date.ToOADate
                ' So do compare actual time with stated time
                reader.Close()
                reader.Dispose()
                ' A stamp equal to now still counts as online, and any read failure counts as
                ' offline.
                If Server_On_Line_Till < Server_Current_Time Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub Receive_Latest_data_on_Exit()
        Dim reader As StreamReader
        Dim Server_On_Line_Till As Double
        Dim Server_Current_Time_date As Date
        Dim Server_Current_Time As Double
        Dim server_On_Line As Int32
        Dim server_new_local_family_db As String

        ' This should be called on every exist after all DBs have been saved
        ' It should check if server is on line if it is not on line then exit
        ' then if it is on line it should download the new database found plus change record then advise the
        ' Cloud monitor if it is on line to load new database, this will require an override in loading a database
        Try
            ' Nothing to sync without a local cloud DB path or an internet connection.
            If Len(Cloud_Local_DB) = 0 Then
                Exit Sub
            End If
            If Internet_Test() = 0 Then
                Exit Sub
            End If

            server_On_Line = 0
            ' check if the server is on line 
            If System.IO.File.Exists(Drop_Box_folder & "Church_Online.dat") = True Then
                'when was server last on line
                reader = New StreamReader(Drop_Box_folder & "Church_Online.dat")
                Server_On_Line_Till = Val(reader.ReadLine())
                reader.Close()
                reader.Dispose()
                'What is the time now
                Server_Current_Time_date = DateTime.Now
                Server_Current_Time_date = Server_Current_Time_date.ToUniversalTime
                Server_Current_Time = Server_Current_Time_date.ToOADate
                ' So do compare actual time with stated time
                If Server_On_Line_Till > Server_Current_Time Then
                    server_On_Line = -1
                End If
            End If

            If server_On_Line = 0 Then
                Exit Sub
            End If
            ' Set once the server is online, even when the New ID file checked next is missing.
            Cloud_Waiting_For_Update = -1
            If System.IO.File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\New_Id_Active.Dat") = False Then
                Exit Sub
            End If
            Exit_Message.ShowDialog()
            ' pass1 carries Exit_Message's answer; 0 means the user chose No.
            If pass1 = 0 Then
                Exit Sub
            End If

            server_new_local_family_db = Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw"
            ' These globals are set just before Update_Check_Cloud is shown, and pass1 is read
            ' afterwards as its result.
            pass2 = Cloud_church_pos
            PassA = Cloud_Local_DB
            PassB = server_new_local_family_db
            pass3 = 1

            Update_Check_Cloud.ShowDialog()

            If pass1 = True And pass1 = True Then
            Else
            End If

            If pass1 = 3 Then
                Cloud_Reboot_PC()
            End If
            Exit Sub

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 or 0, as True and False convert that way to Int32; callers compare against True.
    ''' </summary>
    Public Function Is_New_ID_Active() As Int32
        If System.IO.File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\New_Id_Active.Dat") = False Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function See_If_Cloud_Updates_Waiting() As Int32
        Dim UploadsDirInfo As New IO.DirectoryInfo(Drop_Box_Upload_folder)
        Dim UpFileInfo As IO.FileInfo

        ' A three-letter extension pattern also matches longer extensions that start with CLT. A
        ' missing upload folder throws from GetFiles, outside the Try.
        For Each UpFileInfo In UploadsDirInfo.GetFiles("*.CLT")
            Try
                If InStr(UpFileInfo.Name, Cloud_User_ID) > 0 Then
                    Return True
                End If
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function
    Public Sub Watch_IF_DBs_Out_Off_Sync()
        Dim waiting_for_Update As String
        ' Is a new Church DB been genterated from a off line update, which needs to be updated onto Church Cloud
        Dim reader As StreamReader
        Dim Update_needed As Int32
        Dim Server_Current_Update_Version As Int32
        Dim Server_On_Line_Till As Double
        Dim Server_Current_Time_date As Date
        Dim Server_Current_Time As Double

        Try
            ' And binds tighter than Or, so this runs when the New ID file exists and either no
            ' upload is pending and no reboot is active, or an update is forced.
            If Is_New_ID_Active() = True AndAlso (See_If_Cloud_Updates_Waiting() = False And Cloud_Reboot_Active = False Or Cloud_Force_Update = True) Then
                waiting_for_Update = local_setting_path & "Cloud_Update_Id.Dat" ' the number of the guest's last update sent (Check_Saving_Cloud_File)
                If System.IO.File.Exists(waiting_for_Update) = True Then
                    reader = New StreamReader(waiting_for_Update)
                    Update_needed = Val(reader.ReadLine())
                    reader.Close()
                    reader.Dispose()
                    ' So read the server and see what number it has
                    OpenSV("SELECT * FROM [Tbl_Cloud_Update] WHERE Mac_Address = '" & Replace(Cloud_User_ID, "'", "''") & "';")
                    If MaxRowSV > -1 Then
                        Server_Current_Update_Version = CInt(ViewSV("Update_ID", 0))
                    End If
                    ' A server version of 0, which is also what no matching row leaves, never
                    ' prompts unless forced; local 5 against server 7 prompts, against 0 it does
                    ' not.
                    If Server_Current_Update_Version <> Update_needed And Server_Current_Update_Version <> 0 Or Cloud_Force_Update = True Then
                        ' Cleared before prompting so a forced check prompts only once.
                        Cloud_Force_Update = False

                        ' Till it is updated then advise the user and question if they want to update the DB or wait until they have the correct internet connection
                        If System.IO.File.Exists(Drop_Box_folder & "Church_Online.dat") = True Then
                            'when was server last on line
                            reader = New StreamReader(Drop_Box_folder & "Church_Online.dat")
                            Server_On_Line_Till = Val(reader.ReadLine())
                            reader.Close()
                            reader.Dispose()

                            'What is the time now
                            Server_Current_Time_date = DateTime.Now
                            Server_Current_Time_date = Server_Current_Time_date.ToUniversalTime
                            Server_Current_Time = Server_Current_Time_date.ToOADate

                            ' So do compare actual time with stated time
                            If Server_On_Line_Till < Server_Current_Time Then
                                Message_Update_Needed_Off_Line.ShowDialog()
                            Else
                                Message_Update_Needed_On_Line.ShowDialog()
                                ' A True (-1) answer from the online prompt calls Cloud_Reboot_PC.
                                If pass1 = True Then
                                    Cloud_Reboot_PC()
                                End If
                            End If
                        Else
                            Message_Update_Needed_Off_Line.ShowDialog()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restarts Pastoral Care into the church database it has open, so the new database the church
    ''' office sent is loaded. Reboot_pc.dat carries the church (Return_DB_Open, its name and 1 when out
    ''' of sync) to Get_Cloud_Startup_Values of the next start, which skips Cloud_Option.
    ''' </summary>
    Public Sub Cloud_Reboot_PC()
        Try
            Dim sw As New StreamWriter(Local_Path & "Cloud\Reboot_pc.dat")
            sw.WriteLine(Cloud_church_pos)
            sw.WriteLine(Cloud_church_name)
            If Dont_Save_Cloud_Data_DB_Out_OF_Sync <> 0 Then sw.WriteLine(1) Else sw.WriteLine(0)
            sw.Close()
            sw.Dispose()
        Catch ex As Exception
            err("Cloud Reboot", ex, "", 0)
            Exit Sub
        End Try
        Restart_PC()
    End Sub

    ''' <summary>
    ''' Sync now (MainMenu, Cloud_Sync_Info): forces the check that Watch_IF_DBs_Out_Off_Sync makes at
    ''' start, so a database waiting at the church office is offered at once.
    ''' </summary>
    Public Sub Forced_Refresh()
        If Cloud_Active <> True Then
            MsgBox("Syncing is only done while Pastoral Care is in the Cloud mode.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Cloud_Force_Update = True
        Watch_IF_DBs_Out_Off_Sync()
        Cloud_Force_Update = False
    End Sub

    ''' <summary>
    ''' Remembers the time of the church database that the Cloud Host last put in Dropbox for church
    ''' pos. Update_Check_Cloud waits until that file's time differs, that is until a new one arrives.
    ''' </summary>
    Public Sub Save_Cloud_DB_Date_Time_Stamp(pos As Integer)
        If File.Exists(Drop_Box_folder & pos & "_Family_DB.Ntw") Then
            Dropbox_memory_date_Time = File.GetLastWriteTime(Drop_Box_folder & pos & "_Family_DB.Ntw")
        End If
    End Sub

    ''' <summary>
    ''' Once the church is chosen (pos, or -1 for the one already set): the time of the database this
    ''' computer holds is the mark against which a newer one from the Cloud Host is seen.
    ''' </summary>
    Public Sub Check_For_Possible_Host_Update(pos As Integer)
        If pos = -1 Then pos = Cloud_church_pos
        If File.Exists(Local_Path & "Cloud\Church" & pos & "\Time_Stamp.dat") Then
            Dropbox_memory_date_Time = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Church" & pos & "\Time_Stamp.dat")
        Else
            Save_Cloud_DB_Date_Time_Stamp(pos)
        End If
    End Sub

    ''' <summary>
    ''' Sends the guest's Message Board start-up switch (1 on, 0 off) to the church office as a .MSG
    ''' session file, which the Cloud Host writes to tbl_Startup.
    ''' </summary>
    Public Sub Create_Cloud_Message_Board(board_flag As Integer)
        Try
            Dim objWriter As New StreamWriter(Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".MSG")
            objWriter.WriteLine(board_flag)
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

End Module
