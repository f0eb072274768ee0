''' <summary>
''' Coordinates multi-user access to the shared database by writing, deleting and checking rows in
''' lock tables, and most functions return at once when the global Network flag is 0. Area locks for
''' visitation management and visitation requests store a random token per session in visit_locked,
''' so Network_Lock_Remove deletes only that session's row, while family-file locks store the
''' surname_id being edited. The confirm_ and Test_ functions only read tables, some showing a
''' message, and give -1 when a lock row or a missing record blocks the action. Return values
''' differ: Lock_Family_File and network_available give -1 for success, whereas the lock-area and
''' confirm functions give -1 when blocked.
''' </summary>
Module Common_Networking

    ''' <summary>The lock areas of Network_Lock_Area, Network_Check_Lock_area and Network_Lock_Remove.</summary>
    Public Enum Network_Resource
        Family_Visitation_Activities = 1
    End Enum

    Public Function Network_Lock_Remove(ByVal pos As Integer) As Integer

        If Network = 0 Then Return 0

        Select Case pos
            Case 1
                ' Only rows whose visit_locked equals the token this session stored in
                ' Network_Lock_Area are deleted, so another session's lock stays; any pos other
                ' than 1 or 2 does nothing, and 0 is always returned.
                OpenSE("SELECT * FROM [Tbl_locked_Visitation_management] where visit_locked=" & visitation_managerment_lock & ";")
                DeleteAllRowsSE()
                SaveSE()
            Case 2
                OpenSE("SELECT * FROM [Tbl_locked_Visitation_request] where visit_locked=" & visitation_request_lock & ";")
                DeleteAllRowsSE()
                SaveSE()
        End Select

        Return 0

    End Function

    Public Function Network_Check_Lock_area(ByVal pos As Integer) As Integer

        If Network = 0 Then Return 0

        Select Case pos
            Case 1
                ' Any row in the area's lock table blocks entry, whoever wrote it, this session
                ' included; a MaxRowSV of -1 is read as an empty table.
                OpenSV("Tbl_locked_Visitation_management")
                If MaxRowSV > -1 Then
                    MsgBox("Unable to access this area as another user is currently working in the 'Visitation Management' area, please try again latter." & Carriage_R_D & "Locks are placed in to protect the integrity of your data. If this area is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 2
                OpenSV("Tbl_locked_Visitation_request")
                If MaxRowSV > -1 Then
                    MsgBox("Unable to access this area as another user is currently working in the 'Visitation Request' area, please try again latter." & Carriage_R_D & "Locks are placed in to protect the integrity of your data. If this area is permanently locked you can unlock it by accessing from the Main Menu the 'Setup' area then choose 'Networking Locked Files'", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
        End Select
        Return 0

    End Function

    Public Function Network_Lock_Area(ByVal pos As Integer) As Integer

        If Network = 0 Then Return 0

        Select Case pos
            Case 1
                ' The new token replaces the previous one even when the lock is then refused, so a
                ' later Network_Lock_Remove(1) looks for this new token rather than the other
                ' user's row.
                visitation_managerment_lock = GetRandomNumber(1, 1000000)
                OpenSE("Tbl_locked_Visitation_management")
                ' The management area admits one holder: any existing row refuses the lock with -1
                ' and no row is added.
                If MaxRowSE > -1 Then
                    MsgBox("Unable to access this area because another user is currently working in the Visitation Management area, please try again latter." & Carriage_R_D & "Locks are placed in to protect the integrity of your data. If this area is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'", MsgBoxStyle.Information, Pc)
                    Return -1
                Else
                    AddRowSE()
                    RowDataSE("visit_locked", visitation_managerment_lock)
                    UpdateRowSE()
                    SaveSE()
                End If
            Case 2
                ' The request area has no such check, so each call adds another row with its own
                ' token and several can coexist; Network_Check_Lock_area(2) is what keeps others
                ' out.
                visitation_request_lock = GetRandomNumber(1, 1000000)
                OpenSE("Tbl_locked_Visitation_request")
                AddRowSE()
                RowDataSE("visit_locked", visitation_request_lock)
                UpdateRowSE()
                SaveSE()
        End Select
        Return 0

    End Function

    Public Sub Unlock_Family_File(ByVal id As Integer)

        If Network = 0 Then

            Reset_Cloud_current_File()

            Exit Sub

        End If

        If id = 0 Then Exit Sub

        ' Resume Next at L0 continues with the statement after any failing one, so an error in
        ' opening, deleting or saving is ignored and the sub returns normally.
        On Error GoTo L0

        OpenSE("SELECT * FROM tbl_locked_family_files WHERE [surname_id]=" & id & ";")
        DeleteAllRowsSE()
        SaveSE()

        Exit Sub

L0:     Resume Next

    End Sub

    Public Function Lock_Family_File(ByVal id As Integer) As Integer

        If Network = 0 Then

            If Cloud_Aware = -1 Then
                ' The id is written as one line to Cloud_Family_ID.dat in Church_Path, replacing
                ' any earlier content; in either case -1 reports the file as open for editing
                ' without any lock row.
                Dim xx As New System.IO.StreamWriter(Church_Path & "Cloud_Family_ID.dat")
                xx.WriteLine(id)
                xx.Close()
                xx.Dispose()
            End If

            Return -1

        End If

        On Error GoTo L0

        ' The lock is a row holding the surname_id; any error in opening, adding or saving jumps
        ' to L0, which reports it as another user editing the file and returns 0.
        OpenSE("tbl_locked_family_files")

        AddRowSE()
        RowDataSE("surname_id", id)
        UpdateRowSE()
        SaveSE()


        Return -1

L0:

        MsgBox("Unable to open the family file as another user is currently editing it, please try again latter." & _
               Carriage_R_D & "Family files are locked to protect the integrity of your data. If this file is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'", MsgBoxStyle.Information, Pc)
        Return 0

    End Function

    Public Function confirm_file_not_locked_person_id(ByVal id As Integer) As Integer

        '  test lock status of family file based on personal ID
        On Error Resume Next

        ' -1 means a lock row was found for this person through Qry_Locked_Family_personal_ID_Find
        ' and 0 means none; there is no Network check, so the query runs without a network too.
        OpenSV("SELECT * FROM Qry_Locked_Family_personal_ID_Find WHERE person_id=" & id & ";")

        If MaxRowSV = -1 Then Return 0
        Return -1

    End Function

    Public Function confirm_file_not_locked(ByVal id As Integer) As Integer

        '   test lock status of family file
        On Error Resume Next
        ' -1 means a lock row exists for this surname_id and 0 means none;
        ' confirm_file_not_locked_visitation adds the user message on top of this.
        OpenSV("SELECT * FROM Tbl_locked_family_files WHERE surname_id=" & id & ";")

        If MaxRowSV = -1 Then Return 0
        Return -1

    End Function

    Public Function network_available() As Integer

        network_available = -1

        ' With a network, the existence of the database file at Church_Path & Family_DB is taken
        ' as the test that the server can be reached.
        If Network = 0 Then Return -1

        '   check that the file is aviaable
        If System.IO.File.Exists(Church_Path & Family_DB) = True Then Return -1

        MsgBox("Unable to access your data files due to a break between this computer and the server. The last requested function has been canceled." & Carriage_R_D & _
               "If this is a Wi-Fi connection its is recommended to move closer to the transmitting point or exit Pastoral Care and restart it to activate the 'Shadow Database'" & Carriage_R_D &
               "If this computer is connected by a LAN connection please confirm the connection is working.", MsgBoxStyle.Information, Pc)
        ' False converts to 0 in the Integer result, so callers see 0 after the message.
        network_available = False

    End Function

    Public Function confirm_file_not_locked_visitation(ByVal id As Integer) As Integer

        ' Any Network value other than -1, not only 0, skips the check and reports 0, not blocked.
        If Network <> -1 Then Return 0
        ' check if locked
        If confirm_file_not_locked(id) = -1 Then
            MsgBox("Unable to complete this function as the family file that you need to access is currently 'Locked' as another user is currently editing it, please try again latter." & Carriage_R_D & _
                   "Family files are locked to protect the integrity of your data. If this file is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'", MsgBoxStyle.Information, Pc)
            Return -1
        End If

        Return 0

    End Function

    Public Function confirm_file_has_not_been_deleted(ByVal id As Integer) As Integer

        If Network <> -1 Then Return 0

        OpenSV("SELECT * FROM Tbl_surname WHERE surname_id=" & id & ";")
        ' -1, with a message, when no Tbl_surname row has this id; 0 when the family still exists.
        If MaxRowSV = -1 Then

            MsgBox("Unable to complete this function as the family file that you need to access has been deleted by another user on the network", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0

    End Function

    Public Function Test_Cant_Delete_Person() As Integer

        On Error Resume Next

        If Network = 0 Then Return 0

        ' check if any file is locked.

        Dim locked As Integer = 0

        ' The six lock tables are checked in order and the first holding any row stops the search,
        ' so deletion is refused while any of these locks exists, this session's own included.
        OpenSV("tbl_roll_locked")
        If MaxRowSV > -1 Then locked = -1

        If locked = 0 Then
            OpenSV("tbl_Careplus_locked")
            If MaxRowSV > -1 Then locked = -1
        End If

        If locked = 0 Then
            OpenSV("tbl_roster_locked")
            If MaxRowSV > -1 Then locked = -1
        End If

        If locked = 0 Then
            OpenSV("tbl_finance_locked")
            If MaxRowSV > -1 Then locked = -1
        End If

        If locked = 0 Then
            OpenSV("Tbl_locked_Visitation_management")
            If MaxRowSV > -1 Then locked = -1
        End If

        If locked = 0 Then
            OpenSV("Tbl_locked_Visitation_request")
            If MaxRowSV > -1 Then locked = -1
        End If

        If locked = -1 Then
            Test_Cant_Delete_Person = -1
            MsgBox("Unable to delete people as currently another user has an area of the program active in which they are working with people's files, please try again latter." _
                   & Carriage_R_D & "To protect the integrity of your data, " & Pc & " only allows people to be deleted when other users are not " _
                   & "working with them on the network." & Carriage_R_D & "If this file is permanently locked you can unlock it by accessing from the Main Menu the Setup area then choose 'Networking Locked Files'" &
                   Carriage_R_D & "If you are unable to release the lock within the 'Setup' area then use the " & Pc & " Doctor program to remove all locks." &
                   vbCr & vbCr & "The Doctor program can be accessed by activation the Pastoral Care Resource program found on the Windows desktop.", MsgBoxStyle.Information, Pc)
            ' On refusal pass1 is also set to 0 before returning -1; on success it is left as it
            ' was.
            pass1 = 0
            Exit Function
        End If

        Test_Cant_Delete_Person = 0

    End Function

End Module
