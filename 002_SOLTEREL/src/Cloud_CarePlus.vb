''' <summary>
''' Queues CarePlus changes for cloud sync by writing them as small text files into the guest
''' session folder. Each file is named from the church position, file id and user id globals plus an
''' extension for its type. Setup, security and general record data are appended to one shared file
''' per type, so repeated calls add lines. Referee, incident, application and notes changes each go
''' to their own file, keyed by a record or person id, and are overwritten, so only the latest write
''' per id remains. Every writer catches any exception and calls Cloud_Error_Message instead of
''' rethrowing.
''' </summary>
Module Cloud_CarePlus

    Public Sub Create_Cloud_CarePlus_Setup(C_data As String)

        Dim cp_setup_file As String = Cloud_File_CarePlus_Setup()

        Try
            ' Append is set to True, so C_data is added as a new line at the end of the setup
            ' file, which is created if it does not exist yet; successive setup entries pile up in
            ' call order.
            Dim objwriter As New System.IO.StreamWriter(cp_setup_file, True)

            objwriter.WriteLine(C_data)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Security_Update(mode_operation As Integer, user_name As String, id_found As Integer)

        Dim New_data As String

        Try

            ' Builds one line of four fields joined by the ☺ character: operation mode, user name,
            ' record id and the current time. Now() is turned into text by the default
            ' date-to-string conversion, not by Convert_Date_For_Cloud as the per-record writers
            ' use.
            New_data = mode_operation & "☺" & user_name & "☺" & id_found & "☺" & Now()

            Dim cp_setup_file As String = Cloud_File_CarePlus_Security()

            ' Appends, so every security event adds its own line to the shared .CSX file.
            Dim objwriter As New System.IO.StreamWriter(cp_setup_file, True)

            objwriter.WriteLine(New_data)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    Public Sub Create_Cloud_CarePlus_Referee_Update(mode_operation As Integer, id_found As Integer, Current_person_id As Integer, current_compliance As Integer, Referee_received As Date, referee_given As String, referee_surname As String, referee_phone As String, referee_address As String, referee_note As String)

        Dim Referee_received_text As String = Convert_Date_For_Cloud(Referee_received)

        Try

            ' The file name ends in the record id. For example, with church position 3, file id
            ' 12, user id 7 and id_found 45, it is the session folder followed by 3_12_7_45.CRP.
            Dim Suburb_file As String = Cloud_File_CarePlus_Referee_Update(id_found)

            ' No append flag, so an existing file for the same id is overwritten and only the
            ' newest referee change for that record is kept.
            Dim objwriter As New System.IO.StreamWriter(Suburb_file)

            ' One value per line in a fixed order; line position is the only thing that identifies
            ' each field, so fields must not be reordered or skipped.
            objwriter.WriteLine(mode_operation)
            objwriter.WriteLine(id_found)
            objwriter.WriteLine(Current_person_id)
            objwriter.WriteLine(current_compliance)
            objwriter.WriteLine(Referee_received_text)
            objwriter.WriteLine(referee_given)
            objwriter.WriteLine(referee_surname)
            objwriter.WriteLine(referee_phone)
            objwriter.WriteLine(referee_address)
            objwriter.WriteLine(referee_note)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Referee_Delete(Edit_Date_id As Integer)

        Try

            ' Uses the .CDR extension, so a delete request and an update (.CRP) for the same id
            ' are separate files and can exist side by side.
            Dim Suburb_file As String = Cloud_File_CarePlus_Referee_Delete(Edit_Date_id)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)

            objwriter.WriteLine(Edit_Date_id)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Incident_Delete(Edit_Date_id As Integer)

        Try

            ' Incident deletes use .CID, which is distinct from the .CIP update file for the same
            ' id.
            Dim Suburb_file As String = Cloud_File_CarePlus_Incident_Delete(Edit_Date_id)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)

            objwriter.WriteLine(Edit_Date_id)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    Public Sub Create_Cloud_CarePlus_Incident_Update(mode_operation As Integer, id_found As Integer, Current_person_id As Integer, current_compliance As Integer, Incident_received As Date, incident_recorded As Date, incident_time As String, incident_recorded_time As String, incident_status As Integer, incident_recorded_by As String, incident_investagated_by As String, incident_reported As String, incident_people As String, incident_conclusion As String, user_name As String)

        ' All three dates, including the moment of this save, go through Convert_Date_For_Cloud
        ' before the file is opened.
        Dim Incident_received_text As String = Convert_Date_For_Cloud(Incident_received)
        Dim incident_recorded_text As String = Convert_Date_For_Cloud(incident_recorded)
        Dim current_date As String = Convert_Date_For_Cloud(Now())

        Try

            Dim Suburb_file As String = Cloud_File_CarePlus_Incident_Update(id_found)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)


            ' Fields are written one per line in this order; user_name and the save date come
            ' after incident_investagated_by, not in parameter order.
            objwriter.WriteLine(mode_operation)
            objwriter.WriteLine(id_found)
            objwriter.WriteLine(Current_person_id)
            objwriter.WriteLine(current_compliance)
            objwriter.WriteLine(Incident_received_text)
            objwriter.WriteLine(incident_recorded_text)
            objwriter.WriteLine(incident_time)
            objwriter.WriteLine(incident_recorded_time)
            objwriter.WriteLine(incident_status)
            objwriter.WriteLine(incident_recorded_by)
            objwriter.WriteLine(incident_investagated_by)
            objwriter.WriteLine(user_name)
            objwriter.WriteLine(current_date)
            objwriter.WriteLine(incident_reported)
            ' The same fixed marker line is written between incident_reported, incident_people and
            ' incident_conclusion, so these three text values can be told apart even if they span
            ' several lines. incident_conclusion comes last and runs to the end of the file.
            objwriter.WriteLine("#@$!%3512YTR&")
            objwriter.WriteLine(incident_people)
            objwriter.WriteLine("#@$!%3512YTR&")
            objwriter.WriteLine(incident_conclusion)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Application_Delete(Edit_Date_id As Integer)

        Try

            ' Application deletes use .CPD and updates use .CAP, so both kinds of request for one
            ' id live in different files.
            Dim Suburb_file As String = Cloud_File_CarePlus_Application_Delete(Edit_Date_id)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)

            objwriter.WriteLine(Edit_Date_id)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    Public Sub Create_Cloud_CarePlus_Application_Update(mode_operation As Integer, id_found As Integer, Current_person_id As Integer, current_compliance As Integer, Recieved_Date As Date, approved_by As String, Approval_index As Integer, app_notes As String)

        Dim recieved_date_text As String = Convert_Date_For_Cloud(Recieved_Date)

        Try

            Dim Suburb_file As String = Cloud_File_CarePlus_Application_Update(id_found)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)


            objwriter.WriteLine(mode_operation)
            objwriter.WriteLine(id_found)
            objwriter.WriteLine(Current_person_id)
            objwriter.WriteLine(current_compliance)
            objwriter.WriteLine(recieved_date_text)
            objwriter.WriteLine(approved_by)
            objwriter.WriteLine(Approval_index)
            objwriter.WriteLine(app_notes)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Record_Update(Data_To_Save As String)

        Try
            Dim CarePlus_setup_file As String = Cloud_File_CarePlus_Update()
            ' Appends Data_To_Save unchanged to the shared .CPU file; the caller supplies the
            ' whole line, so its format is set entirely by the caller.
            Dim objwriter As New System.IO.StreamWriter(CarePlus_setup_file, True)

            objwriter.WriteLine(Data_To_Save)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Sub Create_Cloud_CarePlus_Notes_Update(Person_id As Integer, current_compliance As Integer, notes As String)

        Try

            ' Keyed by Person_id rather than a record id and written without append, so a later
            ' notes save for the same person replaces the earlier one.
            Dim Suburb_file As String = Cloud_File_CarePlus_Notes_Update(Person_id)

            Dim objwriter As New System.IO.StreamWriter(Suburb_file)

            objwriter.WriteLine(Person_id)
            objwriter.WriteLine(current_compliance)
            objwriter.WriteLine(notes)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_File_CarePlus_Setup() As String

        ' Base name for the appended files: session folder, then church position, file id and user
        ' id joined by underscores. For example, position 3, file 12 and user 7 give 3_12_7.CSP.
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CSP")

    End Function


    Public Function Cloud_File_CarePlus_Security() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CSX")

    End Function

    Public Function Cloud_File_CarePlus_Referee_Delete(id_found As Integer) As String

        ' Per-record names add the id as a fourth underscore-separated part before the extension;
        ' this one receives the value that Create_Cloud_CarePlus_Referee_Delete passes in as
        ' Edit_Date_id.
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & id_found & ".CDR")

    End Function

    Public Function Cloud_File_CarePlus_Referee_Update(Edit_Date_id As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & Edit_Date_id & ".CRP")

    End Function


    Public Function Cloud_File_CarePlus_Incident_Delete(id_found As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & id_found & ".CID")

    End Function

    Public Function Cloud_File_CarePlus_Incident_Update(Edit_Date_id As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & Edit_Date_id & ".CIP")

    End Function


    Public Function Cloud_File_CarePlus_Application_Delete(id_found As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & id_found & ".CPD")

    End Function

    Public Function Cloud_File_CarePlus_Application_Update(Edit_Date_id As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & Edit_Date_id & ".CAP")

    End Function

    Public Function Cloud_File_CarePlus_Update() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CPU")

    End Function

    Public Function Cloud_File_CarePlus_Notes_Update(Person_id As Integer) As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & Person_id & ".CPN")

    End Function


End Module
