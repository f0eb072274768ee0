''' <summary>
''' Guards shared areas of a networked install by checking lock tables. Each check returns 0 (or
''' False) at once when Network is 0. Otherwise it opens a lock table or a filtered query through
''' OpenSV and treats MaxRowSV &gt; -1 (at least one row returned) as another user holding the area,
''' showing a message and returning -1 (or True). lock_Area, visitation_lock_Area and
''' Group_Edit_Lock write lock rows through the OpenSE, AddRowSE, RowDataSE, UpdateRowSE, SaveSE
''' sequence, while unlock_area and Group_Edit_UNLock delete them. check_security_for_groups
''' separately strips list entries that the security settings suppress.
''' </summary>
Module MainMenu_Secuirty
    ''' <summary>
    ''' Scans every row of tbl_locked_area in code rather than filtering in the query. It returns -1
    ''' at the first row whose locked_area converts to 2, the value lock_Area(2) writes when
    ''' Test_Access_Family_Setup grants entry to family setup.
    ''' </summary>
    Function Test_if_Setup_active() As Integer
        Try
            If Network = 0 Then Return 0
            OpenSV("tbl_locked_area")
            For x = 0 To MaxRowSV
                If CInt(ViewSV("locked_area", x)) = 2 Then
                    MsgBox("Unable to enter a family file as another user is currently in the setup area of Pastoral Care." & Carriage_R_D & "If another user is not using the program then you can remove this lock by going into the Setup area at the Main Menu and selecting 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Next
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Any row at all in tbl_roster_locked blocks entry; column values are not inspected, so the
    ''' area stays blocked until such a row is deleted.
    ''' </summary>
    Function Test_Roster_Project_Areas() As Integer
        If Network = 0 Then Return 0
        OpenSV("tbl_roster_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter the Roster setup area as another user is using the Roster Program" & Carriage_R_D & "If no body is using the Roster then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Same pattern as the roster check, but against tbl_library_locked: one row is enough to
    ''' refuse entry.
    ''' </summary>
    Function Test_Library_Project_Areas() As Integer
        If Network = 0 Then Return 0
        OpenSV("tbl_library_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter the Library setup area as another user is using the Library Program" & Carriage_R_D & "If no body is using the Library then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Same pattern against tbl_Careplus_locked; the message calls this area Child Safe.
    ''' </summary>
    Function Test_CarePlus_Project_Areas() As Integer
        If Network = 0 Then Return 0
        OpenSV("tbl_Careplus_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter the Child Safe setup area as another user is using the Child Safe Program" & Carriage_R_D & "If no body is using the Child Safe then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Checks tbl_roll_locked, then tbl_finance_locked, then tbl_weekly_locked, and stops at the
    ''' first that holds any row, so only one message appears even when several are locked. Unlike
    ''' Project_Active, the presence of a row is enough, whatever its flag column holds.
    ''' </summary>
    Function Test_lock_Project_Areas() As Integer
        If Network = 0 Then Return 0
        OpenSV("tbl_roll_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Roll Program" & Carriage_R_D & "If no body is using the 'Roll Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        OpenSV("tbl_finance_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Finance Program" & Carriage_R_D & "If no body is using the 'Finance Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        OpenSV("tbl_weekly_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Weekly Statistics Program" & Carriage_R_D & "If no body is using the 'Finance Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Any row in tbl_Venue_locked refuses entry with -1; an empty table or Network = 0 gives 0.
    ''' </summary>
    Function Test_lock_Venue_Areas() As Integer
        If Network = 0 Then Return 0
        OpenSV("tbl_Venue_locked")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Venue Booking Program" & Carriage_R_D & "If no body is using the 'Venue booking Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Returns a Boolean inside Object rather than the -1/0 Integer its siblings use, so callers
    ''' must compare with True or False. True means the commitment, marriage or funeral lock table,
    ''' checked in that order, has a row; the first hit stops the checks.
    ''' </summary>
    Function Test_lock_Registry_Area() As Object
        If Network = 0 Then Return False
        OpenSV("Tbl_Registry_Commitment_Lock")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Registry Program" & Carriage_R_D & "If no body is using the 'Registry Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return True
        End If
        OpenSV("Tbl_Registry_marriage_Lock")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Registry Program" & Carriage_R_D & "If no body is using the 'Registry Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return True
        End If
        OpenSV("Tbl_Registry_funeral_Lock")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Registry Program" & Carriage_R_D & "If no body is using the 'Registry Program' then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Uses the same roll, finance, weekly order as Test_lock_Project_Areas, but each query keeps
    ''' only rows whose flag column is above 0. For example, a tbl_finance_locked row with
    ''' finance_locked = 0 passes here but blocks in Test_lock_Project_Areas.
    ''' </summary>
    Function Project_Active() As Integer
        If Network = 0 Then Return 0
        OpenSV("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked]>0;")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Roll Program" & Carriage_R_D & "If no body is using the Roll Program then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        OpenSV("SELECT * FROM [tbl_finance_locked] WHERE [finance_locked]>0;")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Finance Program" & Carriage_R_D & "If no body is using the Finance Program then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        OpenSV("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked]>0;")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this Pastoral Care setup area as another user is using the Weekly Statistics Program" & Carriage_R_D & "If no body is using the Weekly Statistics Program then you can unlock this are by choosing 'Network Locked Files' from the Setup are at the Main Menu", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Acts only when Network is -1. A fresh id from GetRandomNumber(1, 1000000) is stored as
    ''' Lock_id and handed back through the ByRef argument, so the caller can later pass the same
    ''' value to Group_Edit_UNLock. In any other mode locked_file is left unchanged and no row is
    ''' written.
    ''' </summary>
    Sub Group_Edit_Lock(ByRef locked_file As Integer)
        If Network = -1 Then
            locked_file = GetRandomNumber(1, 1000000)
            OpenSE("Tbl_locked_Group_Edit")
            AddRowSE()
            RowDataSE("Lock_id", locked_file)
            UpdateRowSE()
            SaveSE()
        End If
    End Sub
    ''' <summary>
    ''' Removes only the rows carrying this caller's Lock_id, so group edit locks written under
    ''' other ids stay in place; SaveSE is skipped when no row matched.
    ''' </summary>
    Sub Group_Edit_UNLock(ByVal locked_file As Integer)
        If Network = -1 Then
            ' Str puts a leading space before non-negative numbers, which Trim removes before the
            ' id goes into the query, e.g. 4521 gives "[Lock_id] = 4521;".
            OpenSE("SELECT * FROM [Tbl_locked_Group_Edit] WHERE [Lock_id] = " & Trim(Str(locked_file)) & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks on any row in Tbl_locked_Group_Edit regardless of its Lock_id, so every row written
    ''' by Group_Edit_Lock counts until Group_Edit_UNLock deletes it.
    ''' </summary>
    Function Check_Group_Edit_Lock() As Integer
        If Network = 0 Then Return 0
        OpenSV("Tbl_locked_Group_Edit")
        If MaxRowSV > -1 Then
            Dim msg As String = "Unable to enter this setup area as another user is either using the tagging program or editing groups within " & Pc & ", please try again latter." & Carriage_R_D
            Dim msg2 As String = "To insure the integrity of your data files a user is not allowed to alter family data while another user is altering the setups to a family file. To unlock this area return to the 'Main Menu' and choose the 'Setup' area, find the option 'Network Locked files' to unlock this area. If you are permanently locked out use the '" & Pc & " Doctor' program to unlock the setup area." & Carriage_R_D
            Dim msg3 As String = "The Doctor program can be accessed by activation the Pastoral Care Resource program found on the Windows desktop."

            MsgBox(msg & msg2 & msg3, MsgBoxStyle.Information, Pc)
            Return -1
        End If

        Return 0
    End Function
    ''' <summary>
    ''' Looks only for rows whose locked_area equals pos. It returns -1 when one exists, and 0 when
    ''' none does or Network is not -1. The default area of -1 keeps it silent, so a caller such as
    ''' visitation_setup_lock_check can show its own text instead.
    ''' </summary>
    Function confirm_area_not_locked(pos As Integer, Optional ByVal area As Integer = -1) As Integer
        If Network = -1 Then
            OpenSV("SELECT * FROM [Tbl_locked_area] WHERE [locked_area] = " & Trim(Str(pos)) & ";")
            If MaxRowSV > -1 Then
                ' Only area 1 (Group Edit) and area 2 (Tagging) have text in
                ' message_because_area_locked; any other non-negative value still returns -1 but
                ' shows nothing.
                If area > -1 Then message_because_area_locked(area)
                Return -1
            Else
            End If
        Else
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Joins three parts, with Pc inserted as the program name and also used as the box title;
    ''' values other than 1 and 2 fall through the Select without a message.
    ''' </summary>
    Private Sub message_because_area_locked(area As Integer)
        Dim msg As String
        Dim msg2 As String
        Dim msg3 As String
        Select Case area
            Case 1
                msg = "Unable to enter the Group Edit area as another user is in the setup area of " & Pc & ", please try again latter." & Carriage_R_D
                msg2 = "To insure the integrity of your data files a user is not allowed to alter family data while another user is altering the setups to a family file. To unlock this area return to the 'Main Menu' and choose the 'Setup' area, find the option 'Network Locked files' to unlock this area. If you are permanently locked out use the '" & Pc & " Doctor' program to unlock the setup area." & Carriage_R_D
                msg3 = "The Doctor program can be accessed by activation the Pastoral Care Resource program found on the Windows desktop."
                MsgBox(msg & msg2 & msg3, MsgBoxStyle.Information, Pc)
            Case 2
                msg = "Unable to enter the Tagging area as another user is in the setup area of " & Pc & ", please try again latter." & Carriage_R_D
                msg2 = "To insure the integrity of your data files a user is not allowed to alter family data while another user is altering the setups to a family file. To unlock this area return to the 'Main Menu' and choose the 'Setup' area, find the option 'Network Locked files' to unlock this area. If you are permanently locked out use the '" & Pc & " Doctor' program to unlock the setup area." & Carriage_R_D
                msg3 = "The Doctor program can be accessed by activation the Pastoral Care Resource program found on the Windows desktop."
                MsgBox(msg & msg2 & msg3, MsgBoxStyle.Information, Pc)
        End Select
    End Sub
    ''' <summary>
    ''' Runs the checks before taking the lock, so a refused user never writes a row: open family
    ''' files first, then group edit locks, then lock_Area(2) adds the setup row. The first -1 is
    ''' returned at once and the later steps are skipped; with Network not -1 it returns 0 without
    ''' checking.
    ''' </summary>
    Function Test_Access_Family_Setup() As Integer
        Dim xx As Integer
        If Network = -1 Then
            xx = Test_Any_Family_Files_Open()
            If xx = -1 Then Return -1
            xx = Check_Group_Edit_Lock()
            If xx = -1 Then Return -1
            ' The row with locked_area 2 written here is what Test_if_Setup_active finds when
            ' another user later tries to enter a family file.
            xx = lock_Area(2)
            If xx = -1 Then Return -1
        Else
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Declared without As, so it returns Object holding True or False rather than -1/0. True means
    ''' a row for pos exists and the message has already been shown.
    ''' </summary>
    Function Test_If_Lock_Exists_In_Setup(pos As Integer)
        If Network = -1 Then
            OpenSV("SELECT * FROM [tbl_locked_area] WHERE [locked_area]=" & Trim(Str(pos)) & ";")
            If MaxRowSV > -1 Then
                MsgBox("Unable to enter this area as another user is in the setup area" & Carriage_R_D & "If nobody is in a setup area you can remove the unlock by returning to the main menu then choose 'Setup' then 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                Return True
            Else
            End If
        Else
        End If
        Return False
    End Function
    ''' <summary>
    ''' Adds a row with locked_area = pos and returns 0 without first looking for an existing row
    ''' with the same pos; the check functions in this module do that separately.
    ''' </summary>
    Function lock_Area(pos As Integer) As Integer
        If Network = 0 Then Return 0
        Try
            OpenSE("tbl_locked_area")
            AddRowSE()
            RowDataSE("locked_area", pos)
            UpdateRowSE()
            SaveSE()
            Return 0
        Catch ex As Exception
            Dim msg As String
            If pos = 9 Then
                msg = "Unable to enter the setup area as another user is presently in the setup area, please try again latter."
            Else
                If pos <> 5 Then
                    msg = "Unable to enter the setup area as another user is presently in the setup area or a user is editing a family file, please try again latter."
                Else
                    msg = "Unable to enter the setup area as another user is presently in this setup area, please try again latter."
                End If
            End If
60:         Dim msg2 As String = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'. If you are permanently locked out of this area the '" & Pc & " Doctor' program will unlock the setup areas."
            Dim msg3 As String = "The Doctor program can be accessed by activation the Pastoral Care Resource program found on the Windows desktop."
            MsgBox(msg & vbCr & vbCr & msg2 & vbCr & vbCr & msg3 & vbCr & vbCr, MsgBoxStyle.Information, Pc)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Checks locked_area 3 silently through confirm_area_not_locked, then shows its own Visitation
    ''' text. This MsgBox passes no style or title, so it differs from the module's other boxes.
    ''' </summary>
    Function visitation_setup_lock_check() As Integer
        If confirm_area_not_locked(3) = -1 Then
            MsgBox("Unable to enter this Visitation area because another user is on the network editing the Visitation setup area, please try again latter." & Carriage_R_D & "This lock is in place to protect the integrity of your data. To remove permanent locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'. If you are permanently locked out of this area the '" & Pc & " Doctor' program will unlock the setup areas.")
            Return -1
        Else
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Performs the same insert as lock_Area, with a fixed Visitation message when it fails; pos is
    ''' stored exactly as given.
    ''' </summary>
    Function visitation_lock_Area(pos As Integer) As Integer
        If Network = 0 Then Return 0
        Try
            OpenSE("tbl_locked_area")
            AddRowSE()
            RowDataSE("locked_area", pos)
            UpdateRowSE()
            SaveSE()
            Return 0
        Catch ex As Exception
            Dim msg As String
            msg = "Unable to enter the Visitation setup area as another user is presently in the setup area, please try again latter."
            Dim msg2 As String = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'. If you are permanently locked out of this area the '" & Pc & " Doctor' program will unlock the setup areas."
            Dim msg3 As String = "The DR program will be found by activation the Pastoral Care Resource program located on your Windows desktop"
            MsgBox(msg & vbCr & vbCr & msg2 & vbCr & vbCr & msg3 & vbCr & vbCr, MsgBoxStyle.Information, Pc)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Deletes every row for pos without testing Network, and calls SaveSE only when the query
    ''' returned rows.
    ''' </summary>
    Sub unlock_area(pos As Integer)
        OpenSE("SELECT * FROM [tbl_locked_area] WHERE [locked_area]=" & Trim(Str(pos)) & ";")
        Dim dochanges As Integer
        For x = 0 To MaxRowSE
            ' dochanges stays 0 when MaxRowSE is -1 because the loop body never runs, and that is
            ' what skips the save.
            dochanges = -1
            DeleteRowSE(x)
        Next
        If dochanges = -1 Then
            SaveSE()
        End If
    End Sub
    ''' <summary>
    ''' Any row in Tbl_locked_family_files blocks setup entry; this is the first check
    ''' Test_Access_Family_Setup makes.
    ''' </summary>
    Function Test_Any_Family_Files_Open() As Integer
        If Network = 0 Then Return 0
        OpenSV("Tbl_locked_family_files")
        If MaxRowSV > -1 Then
            MsgBox("Unable to enter this setup area as another user is editing a family file, please try again latter." & vbCr & vbCr & "To protect the integrity of your data, " & Pc & " only allows changing the setup area when no other users are in a family file. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock the family files. This is found at the Main Menu choosing the Setup option then choose Network Locked Files", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Does nothing when security_mode is 0. Each Secure_Test_Suppress index that returns True
    ''' removes the first list entry whose ItemData.Value1 matches a fixed code; for example, 49
    ''' removes code 0 and 51 removes codes 2 and 3. If any block ran, ListBuild is called once with
    ''' "Security Restriction" and 0.
    ''' </summary>
    Sub check_security_for_groups(ByVal Item_list As ListBox)
        Dim temp As String
        ' doc is an Integer, so assigning True stores -1. The final doc = True test compares -1
        ' with -1 and is met whenever any block ran; if none ran, doc stays 0.
        Dim doc As Integer
        If security_mode = 0 Then Exit Sub
        temp = ""
        If Secure_Test_Suppress(49) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 0 Then
                    ' Exit For right after RemoveAt is needed because the loop's upper bound was
                    ' fixed when it started; continuing after the list shrank would reach an index
                    ' past the end. It also means only the first entry with this Value1 is
                    ' removed.
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Status,"
            doc = True
        End If

        If Secure_Test_Suppress(50) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 1 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Individual Groups,"
            doc = True
        End If

        If Secure_Test_Suppress(51) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 2 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            ' Index 51 needs two passes because it covers two entries, codes 2 and 3, and each
            ' pass removes at most one.
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 3 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Active & Potential Ministry,"
            doc = True
        End If

        If Secure_Test_Suppress(53) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 10 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Medical,"
            doc = True
        End If

        If Secure_Test_Suppress(54) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 11 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Relationships,"
            doc = True
        End If

        If Secure_Test_Suppress(56) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 4 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Individual Dates,"
            doc = True
        End If

        If Secure_Test_Suppress(57) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 5 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Flexi Fields,"
            doc = True
        End If

        If Secure_Test_Suppress(58) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 14 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " SMS List,"
            doc = True
        End If

        If Secure_Test_Suppress(59) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 15 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Email List,"
            doc = True
        End If

        If Secure_Test_Suppress(60) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 6 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Family Groups,"
            doc = True
        End If

        If Secure_Test_Suppress(61) = True Then
            For x = 0 To Item_list.Items.Count - 1
                If (CType(Item_list.Items(x), ItemData)).Value1 = 7 Then
                    Item_list.Items.RemoveAt(x)
                    Exit For
                End If
            Next
            temp &= " Family Dates,"
            doc = True
        End If

        ' For example, if only 49 and 57 are suppressed, the entries with Value1 0 and 5 are gone
        ' and ListBuild runs here once.
        If doc = True Then
            ListBuild(Item_list, "Security Restriction", 0)
            temp = Trim(Left1(temp, Len(temp) - 1))
        End If
    End Sub

End Module
