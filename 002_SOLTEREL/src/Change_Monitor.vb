''' <summary>
''' Marks items in a checked list that match a student id and keeps one change-watch slot active at
''' a time across the Startup_Shutdown state. Activating a slot also resets every CRM change flag to
''' 0, and it is refused while any other slot is already active. A separate check looks a student up
''' in the online or offline sign table and warns when no row is found.
''' </summary>
Module Change_Monitor

    Public Sub Search_Fields(mode As Integer, St_id As Integer, Link_Files As CheckedListBox)

        ' The first item whose column-1 value equals St_id is checked and the search stops, so
        ' only one item is ever checked even when several match; when nothing matches, nothing
        ' changes.
        For e = 0 To Link_Files.Items.Count - 1
            If St_id = ListitemD15(Link_Files, 1, e) Then
                Link_Files.SetItemChecked(e, True)
                Exit Sub
            End If
        Next

    End Sub

    Public Sub Search_Fields2(mode As Integer, St_id As Integer, Link_Files As CheckedListBox)

        For e = 0 To Link_Files.Items.Count - 1
            ' Same search as Search_Fields, but it reads the column through ListItemD4 instead of
            ' ListitemD15.
            If St_id = ListItemD4(Link_Files, 1, e) Then
                Link_Files.SetItemChecked(e, True)
                Exit Sub
            End If
        Next

    End Sub


    Public Sub CRN_Activate_Change(pos As Integer)
        ' If any slot other than pos already holds -1, the sub returns before touching anything,
        ' so the flags are reset only when this slot takes over from an idle state.
        For e = 0 To UBound(Startup_Shutdown.CRM_Change_Watch)
            If e <> pos Then
                If Startup_Shutdown.CRM_Change_Watch(e) = -1 Then Exit Sub
            End If
        Next

        Startup_Shutdown.CRM_Change_Watch(pos) = -1
        Startup_Shutdown.CRM_Image_Change = 0
        Startup_Shutdown.CRM_Student_Class_Change = 0
        Startup_Shutdown.CRM_Student_Pickup_Change = 0
        Startup_Shutdown.CRM_Student_Delete_Change = 0
        Startup_Shutdown.CRM_Student_Properties_Change = 0
        Startup_Shutdown.CRM_Student_Offline_Properties_Change = 0
        Startup_Shutdown.CRM_Student_Offline_Name_Change = 0
        Startup_Shutdown.CRM_Student_Notes_Change = 0
        Startup_Shutdown.CRM_Student_Alert_Change = 0
        Startup_Shutdown.CRM_Student_Portrait_Change = 0

        Startup_Shutdown.CRM_Pickup_Properties_Change = 0
        Startup_Shutdown.CRM_Pickup_Delete_Change = 0
        Startup_Shutdown.CRM_Pickup_Offline_Name_Change = 0

        Startup_Shutdown.CRM_Teacher_Delete_Change = 0
        Startup_Shutdown.CRM_Teacher_Class_Change = 0
        Startup_Shutdown.CRM_Teacher_Properties_Change = 0

    End Sub

    Public Sub CRN_Deactivate_Change(pos As Integer)
        For e = 0 To UBound(Startup_Shutdown.CRM_Change_Watch)
            If e <> pos Then
                If Startup_Shutdown.CRM_Change_Watch(e) = -1 Then Exit Sub
            End If
        Next

        ' Clearing is refused while another slot is active, as in CRN_Activate_Change.
        Startup_Shutdown.CRM_Change_Watch(pos) = 0

    End Sub

    Public Function Check_Student_id(Student_id As Integer, Student_mode As Integer) As Integer

        ' Student_mode 1 queries the online table; any other value queries the offline one.
        If Student_mode = 1 Then
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [Student_id]=" & Student_id & ";")
        Else
            OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_id]=" & Student_id & ";")
        End If

        ' A MaxRowSV of -1 means the query returned no rows; the caller then gets 0 instead of -1.
        If Startup_Shutdown.MaxRowSV = -1 Then
            MsgBox("This student has been removed as a student." & Carriage_R_D & "Unable to do anything with this student until they have been added back within the program as a student", vbInformation, Startup_Shutdown.Pc)
            Return 0
        End If

        Return -1

    End Function

End Module
