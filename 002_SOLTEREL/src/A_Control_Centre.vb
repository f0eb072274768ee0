''' <summary>
''' Decides which numbered change events leave a per-church marker file, fills three parallel arrays
''' that list the cloud file patterns with a display name and an id for each, and checks an error
''' text for known database messages. Monitor_Cloud_New_ID_Happened reads the shared values
''' Local_Path and Cloud_church_pos to build the marker path. Setup_Syn_Monitor only writes into the
''' arrays its caller passes in. Cloud_Error_Control reads the shared values Cloud_Active,
''' Cloud_Aware, PassB and pass1, and shows Cloud_Error_Message_Update as a modal dialog when PassB
''' matches.
''' </summary>
Module A_Control_Centre
    ''' <summary>
    ''' Takes a change-event number, returns early for the numbers that must not be flagged, and
    ''' otherwise creates the marker file if it is missing; it has no return value and writes
    ''' nothing else.
    ''' </summary>
    Public Sub Monitor_Cloud_New_ID_Happened(pos As Integer)
        ' Built only after the Select has let pos through.
        Dim checkfile As String
        ' Visual Basic cases never fall through, so a Case with an empty body just leaves the
        ' Select and goes on to the marker, while a Case holding Exit Sub returns before it; for
        ' example pos 12 writes the marker but pos 13 does not.
        Select Case pos

            Case 1 'Roll Record
            Case 2 'Roll Setup File
            Case 3 'Roll Visitor Record
            Case 4 'Roll Deleted Record
            Case 5 'Roll Edited Record
            Case 6 'Roll Date Notes
            Case 7 'Financial Setup File
            Case 8 'Financial Record
            Case 9 'Financial Deleted Record
            Case 10 'Financial Date notes
            Case 11 'Weekly setup file
            Case 12 'Weekly Record
            Case 13 'Weekly deleted record
                ' Covers pos 13 alone; the empty Case 12 above does not run into this Exit Sub.
                Exit Sub
            Case 14 'Weekly edited record
            Case 15 'Weekly Date notes
            Case 16 'Date Alert Setup Birthday
            Case 17 'Individual Date alerts File
            Case 18 'Family date alerts updated
            Case 19 'Visitation Request to visit
            Case 20 'Visitation request deleted
            Case 21 'Visitation Request Completed
                ' Each Exit Sub from here down applies only to the single Case number directly
                ' above it, so that number never creates the marker.
                Exit Sub
            Case 22 'visitation History deleted
            Case 23 'Visitation Request Update Notes
            Case 24 'Visitation Request update comments
                Exit Sub
            Case 25 'Visitation Targets for Shutins
            Case 26 'Visitation Team Updated
            Case 27 'Visitation Team Order Changed
            Case 28 'Visitation setup File
            Case 29 'roster Date Notes
                Exit Sub
            Case 30 'Roster update 
                Exit Sub
            Case 31 'Child welfare and Protection 
                Exit Sub
            Case 32 'Child Welfare and Protection Insident Notes
                Exit Sub
            Case 33 'Child welfare and Protection applicaitons
            Case 34 'Child welfare and Protection Applicaiton deleted
            Case 35 'Child welfare and Protecitone incident
            Case 36 'Child welfare and protection incident deleted flag
            Case 37 'Child welfare and Protection Security Access updated
            Case 38 'Child welfare and protection setup
            Case 39 'A person has been removed form family file
            Case 40 'Registry of Commitment NEW
            Case 41 'Registry Update Commitment 
                Exit Sub
            Case 42 'registry commitment deleted
            Case 43 'New Set up value added from within the registry
                Exit Sub
            Case 44 'Registry Setup Area
                Exit Sub
            Case 45 'Registry Options Setup Area 
            Case 46 'Marriage Registry New 
            Case 47 'Registry of Marrage updated
            Case 48 'Registry of Marriage deleted
                Exit Sub
            Case 49 'Funeral Registry New
            Case 50 'Registry of funeral updated
                Exit Sub
            Case 51 'registry of Funeral deleted
            Case 52 'New suburb added
            Case 53 'New Occupation Added
            Case 54 'Family file setup area
                Exit Sub
            Case 55 'Email / SMS list new Created
                Exit Sub
            Case 56 'Email SMS List updated
            Case 57 'Email / SMS List re Saved
            Case 58 'new Vision Statement added
            Case 59 'School year updated
                Exit Sub
            Case 60 'group entry and exit date updated
            Case 61 'Tagging function on family files.
            Case 62 'Indivudal group details
            Case 63 'Family Members Removed or addedfamily to peiople screen
                Exit Sub
            Case 64 'Venue booking setup area
            Case 65 'New venue added
                Exit Sub
            Case 66 'Venue Details updated
                Exit Sub
            Case 67 'Library setup area changed
            Case 68 'Library updated or added
            Case 69 'Library Asset deleted
            Case 70 'Report screen format used
            Case 71 'Map Set Up File
            Case 72 'Map Portrait PIE IMAGES File
            Case 73 'Asset Manager set up File
            Case 74 'Asset Manage File
            Case 75 'Asset Images
                Exit Sub
            Case 76 'Asset Alerts
            Case 77 'Classroom  Manager Set up File
            Case 78 'Cloud Class room Record
            Case 79 'Cloud class room portraits
            ' Cases 80 to 89 have no label comment but behave like the other empty cases and reach
            ' the marker code.
            Case 80
            Case 81
            Case 82
            Case 83
            Case 84
            Case 85
            Case 86
            Case 87
            Case 88
            Case 89
            ' Every pos not listed above, such as 0, a negative number or 90 and up, returns with
            ' no marker.
            Case Else
                Exit Sub

        End Select
        ' No separator is added between Local_Path and "Cloud", so Local_Path must already end
        ' with one; with Cloud_church_pos = 3 the path ends in "Cloud\Church3\New_Id_Active.Dat".
        checkfile = Local_Path & "Cloud\Church" & Cloud_church_pos & "\New_Id_Active.Dat"
        ' An existing marker is left untouched, so the timestamp inside stays that of the first
        ' event that created it, and repeated events add nothing.
        If System.IO.File.Exists(checkfile) = False Then
            Dim WriteID As System.IO.StreamWriter
            ' This StreamWriter constructor creates the file and throws if the Church folder does
            ' not exist; nothing here catches that, so the exception reaches the caller.
            WriteID = New System.IO.StreamWriter(checkfile)
            ' Now is written as text in the current culture's date and time format, one line only.
            WriteID.WriteLine(Now)
            WriteID.Close()
            WriteID.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Fills entries 0 to 80 of all three arrays, so each passed array must have an upper bound of
    ''' at least 80 or the first out-of-range assignment throws; entries past 80 are left as they
    ''' were.
    ''' </summary>
    Public Sub Setup_Syn_Monitor(ByRef Cloud_Suffex() As String, ByRef Cloud_Name() As String, ByRef Cloud_Delete_id() As Integer)
        ' pos is the index of the entry being written and is advanced after each group of three
        ' assignments.
        Dim pos As Integer = 0
        ' Index 0 is written with a literal 0 while pos is still 0, so it matches the pattern used
        ' by every later entry.
        Cloud_Suffex(0) = "*.CRR"
        Cloud_Name(0) = "Roll Record"
        ' Each Cloud_Delete_id entry holds its own index, for example Cloud_Delete_id(5) = 5 for
        ' "*.CRN".
        Cloud_Delete_id(0) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RSU"
        Cloud_Name(pos) = "Roll Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CRV"
        Cloud_Name(pos) = "Roll Visitation Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CRD"
        Cloud_Name(pos) = "Roll Deleted Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CRE"
        Cloud_Name(pos) = "Roll Edited Date Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CRN"
        Cloud_Name(pos) = "Roll Date Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.FSU"
        Cloud_Name(pos) = "Financial Record Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CFU"
        Cloud_Name(pos) = "Financial Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CFD"
        Cloud_Name(pos) = "Financial Deleted Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CFN"
        Cloud_Name(pos) = "Financial Date Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' Index 10 is "*.CWU" and index 12 below is "*.CWU" as well, so both entries match the
        ' same files.
        Cloud_Suffex(pos) = "*.CWU"
        Cloud_Name(pos) = "Weekly Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.WSU"
        Cloud_Name(pos) = "Weekly Records Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CWU"
        Cloud_Name(pos) = "Weekly Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CWD"
        Cloud_Name(pos) = "Weekly Deleted Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CWE"
        Cloud_Name(pos) = "Weekly Edited Date Record"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CWN"
        Cloud_Name(pos) = "Weekly Date Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CAD"
        Cloud_Name(pos) = "Date Alert - Birthday Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CAI"
        Cloud_Name(pos) = "Date Alert - Individual Date Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CAF"
        Cloud_Name(pos) = "Date Alert - Family Date Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VRQ"
        Cloud_Name(pos) = "Visitation Request"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VRD"
        Cloud_Name(pos) = "Visitation Request Deleted"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VRC"
        Cloud_Name(pos) = "Visitation Request Completed"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VRH"
        Cloud_Name(pos) = "Visitation History Deleted"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VUN"
        Cloud_Name(pos) = "Visitation Update Request Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VRU"
        Cloud_Name(pos) = "Visitation Update Request Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VTG"
        Cloud_Name(pos) = "Visitation Target"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VTA"
        Cloud_Name(pos) = "Visitation Team Change"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' Indexes 27 and 28 both hold "*.VTO" with the same name, giving two identical entries.
        Cloud_Suffex(pos) = "*.VTO"
        Cloud_Name(pos) = "Visitation Team Order Change"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VTO"
        Cloud_Name(pos) = "Visitation Team Order Change"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VSU"
        Cloud_Name(pos) = "Visitation Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RNT"
        Cloud_Name(pos) = "Roster Date Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' With the two repeated patterns, index 31 here follows from counting every entry above,
        ' not from distinct file types.
        Cloud_Suffex(pos) = "*.RPU"
        Cloud_Name(pos) = "Roster Management"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CPU"
        Cloud_Name(pos) = "Child Safe Management"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CPN"
        Cloud_Name(pos) = "Child Safe Notes"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CAP"
        Cloud_Name(pos) = "Child Safe Application"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CPD"
        Cloud_Name(pos) = "Child Safe Application Deleted"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CIP"
        Cloud_Name(pos) = "Child Safe Incident"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CID"
        Cloud_Name(pos) = "Child Safe Incident Deleted"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CSX"
        Cloud_Name(pos) = "Child Safe Security Access Update"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CSP"
        Cloud_Name(pos) = "Child Safe Setup Area"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.PDL"
        Cloud_Name(pos) = "A Person Removed from the Family File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RCN"
        Cloud_Name(pos) = "New Registry Commitment File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RCO"
        Cloud_Name(pos) = "Update Existing Registry Commitment File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RCD"
        Cloud_Name(pos) = "Delete Registry Commitment File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RNI"
        Cloud_Name(pos) = "New Setup Value added from within Registry"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RSP"
        Cloud_Name(pos) = "Registry Setup Area"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RSO"
        Cloud_Name(pos) = "Registry Options Setup Area"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RMN"
        Cloud_Name(pos) = "New Registry Marriage File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RMO"
        Cloud_Name(pos) = "Update Existing Registry Marriage File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RMD"
        Cloud_Name(pos) = "Delete Registry Marriage File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RFN"
        Cloud_Name(pos) = "New Registry Funeral File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RFO"
        Cloud_Name(pos) = "Update Existing Registry Funeral File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.RFD"
        Cloud_Name(pos) = "Delete Registry Funeral File"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.SUB"
        Cloud_Name(pos) = "New Suburb Added"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.OCC"
        Cloud_Name(pos) = "New Occupation Added"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.FMS"
        Cloud_Name(pos) = "Family File Setup Area"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LSN"
        Cloud_Name(pos) = "New Email/SMS List Created"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LSU"
        Cloud_Name(pos) = "Updated Email/SMS List"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LRD"
        Cloud_Name(pos) = "Email/SMS List Re Saved"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VSI"
        Cloud_Name(pos) = "New Vision Statement Added"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.SCH"
        Cloud_Name(pos) = "School Year Updated"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.GHS"
        Cloud_Name(pos) = "Group Dates for Entry and Exit Updated"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.TGG"
        Cloud_Name(pos) = "Tagging Function on Family Files"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.GDT"
        Cloud_Name(pos) = "Individual Group Details added"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.GCH"
        Cloud_Name(pos) = " Groups Added/Deleted from People"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VBS"
        Cloud_Name(pos) = "Venue Booking Setup Area Changed"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.VBN"
        Cloud_Name(pos) = "New Venue Booking Made/Edit"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' Index 67 reuses the name of index 65 while having its own "*.VBI" pattern, so the two
        ' are told apart only by pattern and index.
        Cloud_Suffex(pos) = "*.VBI"
        Cloud_Name(pos) = "Venue Booking Setup Area Changed"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LBS"
        Cloud_Name(pos) = "Library Setup Area Changed"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LBR"
        Cloud_Name(pos) = "Library Add/Edit"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.LBD"
        Cloud_Name(pos) = "Library Asset Deleted"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.FMT"
        Cloud_Name(pos) = "Report Settings Saved"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.MPS"
        Cloud_Name(pos) = "Mapping Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.MMG"
        Cloud_Name(pos) = "Portrait Images"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.AST"
        Cloud_Name(pos) = "Asset Manager Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.ANF"
        Cloud_Name(pos) = "Asset Records Updated"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.APF"
        Cloud_Name(pos) = "Asset Images Updated"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' Index 77 matches the ".ALF" files that Create_Cloud_Asset_Alerts writes.
        Cloud_Suffex(pos) = "*.ALF"
        Cloud_Name(pos) = "Asset Alerts"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CST"
        Cloud_Name(pos) = "Classroom Manager Setup"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        Cloud_Suffex(pos) = "*.CSO"
        Cloud_Name(pos) = "Classroom Records Updated"
        Cloud_Delete_id(pos) = pos
        pos = pos + 1
        ' This is index 80, the last entry; pos is not advanced afterwards, so it ends at 80.
        Cloud_Suffex(pos) = "*.CPP"
        Cloud_Name(pos) = "Classroom Portrait Updated"
        Cloud_Delete_id(pos) = pos
    End Sub

    ''' <summary>
    ''' Returns -1 when a known database error is found in PassB and pass1 is 0 once the dialog
    ''' closes; otherwise returns 0, including whenever the Cloud_Active and Cloud_Aware condition
    ''' fails.
    ''' </summary>
    Public Function Cloud_Error_Control() As Integer

        ' AndAlso stops the check early, so when Cloud_Active is not 0 PassB is never inspected
        ' and the result is 0.
        If Cloud_Active = 0 AndAlso Cloud_Aware = -1 Then
            ' InStr gives the 1-based position of the text, or 0 when it is absent, so any value
            ' above 0 means the message occurs somewhere in PassB.
            If InStr(PassB, "You cannot add or change a record because a related record is required in") > 0 Then
                Cloud_Error_Message_Update.ShowDialog()
                ' pass1 is read only after the modal dialog has closed, so its value at that
                ' moment decides whether to return -1 or go on to the next check.
                If pass1 = 0 Then
                    Return (-1)
                End If
            End If
            ' Reached after a first match only when pass1 was not 0, so a PassB holding more than
            ' one of these messages can show the dialog more than once.
            If InStr(PassB, "Update unable to find TableMapping") > 0 Then
                Cloud_Error_Message_Update.ShowDialog()
                If pass1 = 0 Then
                    Return (-1)
                End If
            End If
            ' Same test and dialog for the third message; a match here with pass1 not 0 still ends
            ' in 0.
            If InStr(PassB, "Syntax error in FROM clause") > 0 Then
                Cloud_Error_Message_Update.ShowDialog()
                If pass1 = 0 Then
                    Return (-1)
                End If
            End If
        End If
        ' Reached when no message matched, or when every match was followed by a nonzero pass1.
        Return (0)
    End Function


End Module
