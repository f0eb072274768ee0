''' <summary>
''' Writes visitation changes as small line-based message files in the guest session folder, either
''' one file per change or one accumulated list. Each Create_ routine takes its path from a matching
''' Cloud_File_ function and writes its fields one per line in a fixed order, so any reader must use
''' that same order. Paths combine Cloud_church_pos, Cloud_File_Id and Cloud_User_ID with an
''' extension for each message kind. Six of the ten names also add a random number that
''' Visitation_Cloud_Random checks against the database. Failures, from the database lookup to the
''' disk write, go to Cloud_Error_Message rather than being thrown.
''' </summary>
Module Cloud_Visitation
    ''' <summary>
    ''' Writes one three-line record to a file named for each team; the writer does not append, so a
    ''' later move for the same team replaces any earlier file still present.
    ''' </summary>
    Sub Create_Cloud_Visitation_Team_Move(Team_id As Integer, Person_Id_position As String, Team_Name As String)
        Try
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Team_Order(Team_id))
            ' The inner Try catches write failures and still reaches Close, so the file handle is
            ' released; the outer Try catches failure to open the file.
            Try
                file.WriteLine(Team_id)
                file.WriteLine(Person_Id_position)
                file.WriteLine(Team_Name)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a four-line record (typ, tm_id, id, Cloud_Remove_all) to the single .VTA file, so
    ''' several changes accumulate in one file; both branches write the same fields, the first
    ''' creating the file and the second appending.
    ''' </summary>
    Sub Create_Cloud_Visitation_Team_Add(typ As Integer, tm_id As Integer, id As Integer, Cloud_Remove_all As Integer)
        '  create this message any part of team list with order addition or deletion item updated
        Try
            Dim file_name As String = Cloud_File_Visit_Team_Add()
            If IO.File.Exists(file_name) = False Then 'create record if none exists
                Dim file As System.IO.StreamWriter
                file = New System.IO.StreamWriter(file_name)
                file.WriteLine(typ)
                file.WriteLine(tm_id)
                file.WriteLine(id)
                file.WriteLine(Cloud_Remove_all)
                file.Close()
                file.Dispose()
            Else
                Dim file As System.IO.StreamWriter
                file = New System.IO.StreamWriter(file_name, True)
                file.WriteLine(typ)
                file.WriteLine(tm_id)
                file.WriteLine(id)
                file.WriteLine(Cloud_Remove_all)
                file.Close()
                file.Dispose()
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Draws random numbers from 1 to 199,999,998 (Next excludes its upper bound) until one matches
    ''' no Cloud_ID in Tbl_visitation_request, querying once per draw through the shared
    ''' adoconnection and dataAdapterV.
    ''' </summary>
    Function Visitation_Cloud_Random() As Integer
        Dim ds1 = New DataSet
        'Read the database to find suitable number that is not already used
        Dim cloud_rand As Integer
        Do
            cloud_rand = Random_Object.Next(1, 199999999)
            Dim command As New OleDb.OleDbCommand("SELECT * FROM [Tbl_visitation_request] WHERE [Cloud_ID]=?;", adoconnection)
            command.Parameters.AddWithValue("@Cloud_ID", cloud_rand)
            dataAdapterV = New OleDb.OleDbDataAdapter(command)
            ' Clearing the data set before each Fill limits the row count to the current draw's
            ' query; otherwise rows from an earlier draw would force another loop.
            ds1.Clear()
            dataAdapterV.Fill(ds1, "QRY_1")
        Loop While ds1.Tables("QRY_1").Rows.Count > 0 ' check if random number already used
        Return cloud_rand
    End Function
    ''' <summary>
    ''' Same search as Visitation_Cloud_Random, checked against Cloud_ID in Tbl_visitation_History
    ''' instead.
    ''' </summary>
    Function Visitation_history_Cloud_Random() As Integer
        Dim ds2 = New DataSet
        'Read the database to find suitable number that is not already used
        Dim cloud_rand As Integer
        Do
            cloud_rand = Random_Object.Next(1, 199999999)
            Dim command As New OleDb.OleDbCommand("SELECT * FROM [Tbl_visitation_History] WHERE [Cloud_ID]=?;", adoconnection)
            command.Parameters.AddWithValue("@Cloud_ID", cloud_rand)
            dataAdapterV = New OleDb.OleDbDataAdapter(command)
            ds2.Clear()
            dataAdapterV.Fill(ds2, "QRY_1")
        Loop While ds2.Tables("QRY_1").Rows.Count > 0 ' check if random number already used
        Return cloud_rand
    End Function
    ''' <summary>
    ''' Same two-line layout as the date delete, written to its own .VRH file, with the history
    ''' record's Cloud ID first.
    ''' </summary>
    Sub Create_Cloud_Visitation_Delete_History(Cloud_History_Id As Integer, current_family As String)
        Try
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Request_Delete_History())
            Try
                file.WriteLine(Cloud_History_Id)
                file.WriteLine(current_family)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a surname_id and target pair to the single .VTG file, creating it on first use, so
    ''' successive target changes build up as two-line records.
    ''' </summary>
    Sub Create_Cloud_Visitation_Target(surname_id As Integer, target As Integer)
        'Create this message if target record changed
        Try
            Dim file_name As String = Cloud_File_Visit_Target()
            If IO.File.Exists(file_name) = False Then 'create record if none exists
                Dim file As System.IO.StreamWriter
                file = New System.IO.StreamWriter(file_name)
                Try
                    file.WriteLine(surname_id)
                    file.WriteLine(target)
                Catch ex As Exception
                    Cloud_Error_Message()
                End Try
                file.Close()
                file.Dispose()
            Else
                Dim file As System.IO.StreamWriter
                file = New System.IO.StreamWriter(file_name, True)
                Try
                    file.WriteLine(surname_id)
                    file.WriteLine(target)
                Catch ex As Exception
                    Cloud_Error_Message()
                End Try
                file.Close()
                file.Dispose()
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    ''' <summary>
    ''' Fields are written in an order that differs from the parameter list: pass3 and Surname_Id
    ''' come after assigned_to. The two notes come last, split by a #Field Separator# line so a
    ''' reader can find where a pre-visit note spanning several lines ends; the post-visit note runs
    ''' to the end of the file.
    ''' </summary>
    Sub Create_Cloud_Visitation_Completed_Request(current_name As String, fnct As Integer, Cloud_Id As Integer, Cloud_Id_History As Integer, Surname_Id As Integer, Requested_Date As Date, Requested_by As String, assigned_to As String, Pre_Visit_Note As String, Post_Visit_Note As String, pass3 As Integer)
        Try
            ' Date as year, month and day without padding, e.g. month 3 day 5 gives a string
            ' ending ",3,5", independent of the machine's date format.
            Dim dtt As String = CStr(Requested_Date.Year) & "," & CStr(Requested_Date.Month) & "," & CStr(Requested_Date.Day)
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Request_completed())
            Try
                file.WriteLine(current_name)
                file.WriteLine(fnct)
                file.WriteLine(Cloud_Id)
                file.WriteLine(Cloud_Id_History)
                file.WriteLine(dtt)
                file.WriteLine(Requested_by)
                file.WriteLine(assigned_to)
                file.WriteLine(pass3)
                file.WriteLine(Surname_Id)
                file.WriteLine(Pre_Visit_Note)
                file.WriteLine("#Field Separator#")
                file.WriteLine(Post_Visit_Note)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Two-line message, Cloud_Id then current_family, each written to a fresh .VRD file.
    ''' </summary>
    Sub Create_Cloud_Visitation_Delete_Date(Cloud_Id As Integer, current_family As String)
        Try
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Request_Delete())
            Try
                file.WriteLine(Cloud_Id)
                file.WriteLine(current_family)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' The note goes last, so any line breaks in it simply continue to the end of the file.
    ''' </summary>
    Sub Create_Cloud_Visitation_Update_Notes(Cloud_Id As Integer, current_family As String, Pre_Visit_Note As String)
        Try
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Update_Notes())
            Try
                file.WriteLine(Cloud_Id)
                file.WriteLine(current_family)
                file.WriteLine(Pre_Visit_Note)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as Create_Cloud_Visitation_Request without family_id, with em in the count slot;
    ''' the note again comes last.
    ''' </summary>
    Sub Create_Cloud_Visitation_Request_Update(Cloud_Id As Integer, dt1 As Date, person_id As Integer, visit_Team As Integer, Requested_by As String, em As Integer, Pre_Visit_Note As String, current_name As String)
        Try
            Dim dtt As String = CStr(dt1.Year) & "," & CStr(dt1.Month) & "," & CStr(dt1.Day)
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Request_Update())
            Try
                file.WriteLine(Cloud_Id)
                file.WriteLine(dtt)
                file.WriteLine(person_id)
                file.WriteLine(visit_Team)
                file.WriteLine(Requested_by)
                file.WriteLine(em)
                file.WriteLine(current_name)
                file.WriteLine(Pre_Visit_Note)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Each call gets a fresh file whose name carries family_id and a random number, so several
    ''' requests for one family can be pending at once.
    ''' </summary>
    Sub Create_Cloud_Visitation_Request(Cloud_Id As Integer, family_id As Integer, dt1 As Date, person_id As Integer, visit_Team As Integer, Requested_by As String, Cloud_email_count As Integer, Pre_Visit_Note As String, current_name As String)

        Try
            Dim dtt As String = CStr(dt1.Year) & "," & CStr(dt1.Month) & "," & CStr(dt1.Day)
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Cloud_File_Visit_Request(family_id))
            Try
                file.WriteLine(Cloud_Id)
                file.WriteLine(family_id)
                file.WriteLine(dtt)
                file.WriteLine(person_id)
                file.WriteLine(visit_Team)
                file.WriteLine(Requested_by)
                file.WriteLine(Cloud_email_count)
                file.WriteLine(current_name)
                file.WriteLine(Pre_Visit_Note)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            file.Close()
            file.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Fixed name without a random part: only one .VSU file exists per church position, file id and
    ''' user.
    ''' </summary>
    Function Cloud_File_Visit_Setup() As String
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VSU"
        Cloud_File_Visit_Setup = name
    End Function
    ''' <summary>
    ''' One file per team id, e.g. team 4 gives a name ending in _4.VTO.
    ''' </summary>
    Function Cloud_File_Visit_Team_Order(id As Integer) As String
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & CStr(id) & ".VTO"
        Cloud_File_Visit_Team_Order = name
    End Function

    ''' <summary>
    ''' Example: Cloud_church_pos 2, Cloud_File_Id F, Cloud_User_ID U, family_id 15 and a draw of
    ''' 123 give the folder followed by 2_F_U_A15_123.VRQ.
    ''' </summary>
    Function Cloud_File_Visit_Request(family_id As Integer) As String
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & CStr(family_id) & "_" & CStr(rand) & ".VRQ"
        Cloud_File_Visit_Request = name
    End Function
    ''' <summary>
    ''' Puts "_A_" before the random number, unlike the other random names, which place it directly
    ''' after "_A".
    ''' </summary>
    Function Cloud_File_Visit_Request_Update() As String
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A_" & CStr(rand) & ".VRU" ' Update request
        Cloud_File_Visit_Request_Update = name
    End Function
    Function Cloud_File_Visit_Request_Delete() As String
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & CStr(rand) & ".VRD" ' Delete Pre_visit_note and visit date
        Cloud_File_Visit_Request_Delete = name
    End Function
    Function Cloud_File_Visit_Update_Notes() As String
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & CStr(rand) & ".VUN"
        Cloud_File_Visit_Update_Notes = name
    End Function
    Function Cloud_File_Visit_Request_Delete_History() As String
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & CStr(rand) & ".VRH"
        Cloud_File_Visit_Request_Delete_History = name
    End Function
    Function Cloud_File_Visit_Team_Add() As String
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VTA"
        Cloud_File_Visit_Team_Add = name
    End Function
    Function Cloud_File_Visit_Request_completed() As String
        ' record visitation completed removed
        Dim rand As Integer = Visitation_Cloud_Random()
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & CStr(rand) & ".VRC"
        Cloud_File_Visit_Request_completed = name
    End Function
    ''' <summary>
    ''' Fixed name shared by every call, so Create_Cloud_Visitation_Target appends to it instead of
    ''' replacing it.
    ''' </summary>
    Function Cloud_File_Visit_Target() As String
        ' record visitation target in target table created or deleted
        Dim name As String = Drop_Box_Guest_Session_Folder & CStr(Cloud_church_pos) & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VTG"
        Cloud_File_Visit_Target = name
    End Function
End Module
