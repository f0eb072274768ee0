' Sorts incoming update files by their three-letter extension and sends each one to the handler
' for its program area. Test_If_Other_Areas takes a full file name and answers -1 when its
' extension belongs to one of the listed areas. Check_Other_Extensions_Exist turns a bare
' extension into an area number from 4 to 85 and stores it in a caller's array slot.
' Update_Other_Pastoral_Care_Areas takes that number, runs the matching handler, then updates the
' main cloud database and deletes the unpacked file. Set_File_Import_Order fills two parallel
' arrays with search patterns in a fixed sequence, and Redim_ID_Swaps empties the shared
' old-to-new ID tables. The area number is the only link between the mapping and the dispatcher,
' so the two lists must stay in step.
Imports System.IO

Module A_Control_Centre_Other_Areas

    ''' <summary>
    ''' Only the last three characters are checked, upper-cased, so "Notes.vrq" and "NOTES.VRQ" both
    ''' give "VRQ" and return -1. A name shorter than three characters is compared whole and falls
    ''' through to 0. -1 and 0 are the Integer forms of True and False. Unlisted extensions and any
    ''' exception both end at the final Return 0.
    ''' </summary>
    Public Function Test_If_Other_Areas(Update_File As String) As Integer

        Try

            Select Case UCase(Right(Update_File, 3))


                Case "CST", "CSO"
                    Return -1
                Case "CPP"
                    ' Not Used
                    Return 0
                Case "AST", "ANF", "ALF", "ANA"
                    Return -1
                ' APF answers 0 here even though Check_Other_Extensions_Exist gives it area 81, so
                ' any caller that tests this function first treats an .APF file as not belonging
                ' to these areas.
                Case "APF"
                    Return 0
                ' MMG also has an area number, 77, in the mapping below, yet this function answers
                ' 0 for it.
                Case "MMG"
                    Return 0 ' Go direct to the master
                ' Codes grouped on one Case line only share this yes/no answer. Their area numbers
                ' come from Check_Other_Extensions_Exist, for example CRR 4, CRV 5, CRD 6, CRE 7,
                ' CRN 8 and RSU 36.
                Case "CRR", "CRV", "CRD", "CRE", "CRN", "RSU" ' Roll replys
                    Return -1
                Case "ESG" ' Email and SMS Groups
                    Return -1
                ' In the mapping these are CFU 10, CFD 11, CFE 12, CFN 13 and FSU 35.
                Case "CFU", "CFD", "CFE", "CFN", "FSU" 'Finance
                    Return -1
                ' In the mapping these are CWU 14 to CWN 17, with WSU at 37.
                Case "CWU", "CWD", "CWE", "CWN", "WSU" 'weekly
                    Return -1
                Case "CAD", "CAI", "CAF" 'alerts 
                    Return -1
                ' In the mapping these run VRQ 21 through VTO 29 in the order listed, with VSU set
                ' apart at 34.
                Case "VRQ", "VRD", "VRC", "VRH", "VUN", "VRU", "VTG", "VTA", "VTO", "VSU" 'visitation
                    Return -1
                Case "WCH"
                    Return -1
                Case "RNT", "RPU"
                    Return -1
                Case "MSG"
                    Return -1


                ' In the mapping these are CPU 38, CPN 39, CAP 40, CPD 41, CIP 42, CID 43, CRP 44,
                ' CDR 45, CSX 46 and CSP 47. CRP and CDR are listed here in the opposite order to
                ' their numbers.
                Case "CPU", "CPN", "CAP", "CPD", "CIP", "CID", "CDR", "CRP", "CSX", "CSP" ' Group Details
                    Return -1

                Case "PDL"
                    Return -1

                ' Several of these pairs share one area number in the mapping: RCN and RCO both
                ' map to 49, RMN and RMO to 53, and RFN and RFO to 55.
                Case "RCN", "RCO", "RCD", "RNI", "RMN", "RMO", "RMD", "RFN", "RFO", "RFD", "RSP", "RSO" ' registry
                    Return -1

                ' SUB 52, OCC 57, FMS 59, SCH 65 and MPS 76 in the mapping, although they sit
                ' together here.
                Case "SUB", "OCC", "FMS", "SCH", "MPS"
                    Return -1
                Case "LSN", "LSU", "LRD" ' email sms list
                    Return -1
                Case "VSI"
                    Return -1
                Case "GHS", "GDT", "GCH" ' Groups
                    Return -1
                Case "TGG"
                    Return -1
                Case "VBN", "VBI", "VBS" ' Venue Booking Item
                    Return -1
                Case "LBR", "LBS", "LBD"
                    Return -1

                Case "FMT"
                    Return -1

        End Select

        Catch ex As Exception
            ' Error_Record is given 1 as its first argument, the same value the dispatcher's error
            ' path passes. After logging, control leaves the Try block and reaches Return 0, so a
            ' failure reads the same as an extension that is not in these areas.
            Error_Record(1, ex)
        End Try

        ' Reached when no Case returned, or after an exception was logged.
        Return 0

    End Function

    ''' <summary>
    ''' t is compared exactly, with no trimming or upper-casing, so "cfd" or " CFD" matches nothing
    ''' and the slot is left alone. pos must be a valid index into Update_Type, otherwise the write
    ''' throws IndexOutOfRangeException, which this sub does not catch. The element write reaches
    ''' the caller's array whether or not it is passed ByRef, because arrays are reference types.
    ''' </summary>
    Public Sub Check_Other_Extensions_Exist(t As String, pos As Integer, ByRef Update_Type As Integer())
        ' Thos sub gets number associated with file type
        ' ONLY use for files with the extension NOT the full file name
        Dim temp As Integer ' used to declare which program area the file came from.
        Dim Test As String = t
        ' Example: "VBS" sets temp to 72, so Update_Type(pos) becomes 72, and Case 72 in
        ' Update_Other_Pastoral_Care_Areas later calls booking_Setup.Check_Venue_Booking_Setup.
        Select Case Test
            Case "CRR" ' Roll
                temp = 4
            Case "CRV"
                temp = 5
            Case "CRD"
                temp = 6
            Case "CRE"
                temp = 7
            Case "CRN"
                temp = 8
            Case "ESG" ' Email and SMS Groups
                temp = 9
            Case "CFU" ' Finance
                temp = 10
            Case "CFD"
                temp = 11
            Case "CFE"
                temp = 12
            Case "CFN"
                temp = 13
            Case "CWU" ' Weekly
                temp = 14
            Case "CWD"
                temp = 15
            Case "CWE"
                temp = 16
            Case "CWN"
                temp = 17
            Case "CAD" ' Alerts
                temp = 18
            Case "CAI"
                temp = 19
            Case "CAF"
                temp = 20
            Case "VRQ" ' visitation Request
                temp = 21
            Case "VRD"
                temp = 22
            Case "VRC"
                temp = 23
            Case "VRH"
                temp = 24
            Case "VUN"
                temp = 25
            Case "VRU"
                temp = 26
            Case "VTG"
                temp = 27
            Case "VTA"
                temp = 28
            Case "VTO"
                temp = 29
            Case "WCH" ' Update watch
                temp = 30
            Case "MSG" ' message board master
                temp = 31
            Case "RNT"
                temp = 32
            Case "RPU" 'roster Reminder UPDATE
                temp = 33
            Case "VSU" 'Visitation Setup
                temp = 34
            Case "FSU" 'Finance Setup
                temp = 35
            Case "RSU" 'Roll Setup
                temp = 36
            Case "WSU" 'Weekly Setup
                temp = 37
            Case "CPU" ' CarePlus Setup
                temp = 38
            Case "CPN"
                temp = 39
            Case "CAP" ' application record file
                temp = 40
            Case "CPD" ' application record file
                temp = 41
            Case "CIP" ' incident record file
                temp = 42
            Case "CID" ' incident record file
                temp = 43
            Case "CRP" ' Referee record file
                temp = 44
            Case "CDR" ' Referee record file
                temp = 45
            Case "CSX" ' security record file
                temp = 46
            Case "CSP"
                temp = 47
            Case "PDL"
                temp = 48
            Case "RCN"
                temp = 49
            ' RCO shares 49 with RCN, so both reach the same registry commitment handler. RMO with
            ' RMN at 53 and RFO with RFN at 55 work the same way, so 50, 54 and 56 are the only
            ' delete numbers in this registry run.
            Case "RCO"
                temp = 49
            Case "RCD"
                temp = 50
            Case "RNI"
                temp = 51
            Case "SUB"
                temp = 52
            Case "RMN"
                temp = 53
            Case "RMO"
                temp = 53
            Case "RMD"
                temp = 54
            Case "RFN"
                temp = 55
            Case "RFO"
                temp = 55
            Case "RFD"
                temp = 56
            Case "OCC"
                temp = 57
            Case "RSP" 'registry setup
                temp = 58
            Case "FMS" 'Family File
                temp = 59
            Case "RSO" ' Registry options
                temp = 60
            Case "LSN" ' Email SMS List
                temp = 61
            Case "LSU"
                temp = 62
            Case "LRD"
                temp = 63
            Case "VSI"
                temp = 64
            Case "SCH"
                temp = 65
            Case "GHS" ' Group Details
                temp = 66
            Case "TGG" ' Tagging file
                temp = 67
            Case "GDT" ' Group Details
                temp = 68
            Case "GCH" ' group details changes
                temp = 69
            Case "VBN" ' Venue Booking Item
                temp = 70
            Case "VBI" ' Venue Booking Item
                temp = 71
            Case "VBS" ' Venue Booking Item
                temp = 72
            Case "LBS"
                temp = 73
            Case "LBR"
                temp = 74
            Case "FMT"
                temp = 75
            Case "MPS"
                temp = 76
            Case "MMG"
                temp = 77

            Case "AST"
                temp = 78
            Case "CST"
                temp = 79
            Case "ANF"
                temp = 80
            Case "APF"
                temp = 81
            Case "ALF"
                temp = 82
            ' ANA is 85 while CSO and CPP below are 83 and 84, so the numbers do not follow the
            ' textual order here. Check the whole list before choosing a number for a new code; 85
            ' is the highest in use.
            Case "ANA"
                temp = 85
            Case "CSO"
                temp = 83
            Case "CPP"
                temp = 84
        End Select

        ' update the file
        If temp > 0 Then
            ' The write happens only for known codes. An unmatched extension keeps whatever value
            ' the slot already held instead of having it reset to 0.
            Update_Type(pos) = temp
        End If

    End Sub

    ''' <summary>
    ''' Runs the handler for area code id_Area on File_Name. If no error is raised, it then updates
    ''' the main cloud database and deletes the current unpacked file.
    ''' </summary>
    Public Sub Update_Other_Pastoral_Care_Areas(id_Area As Integer, User_Name As String, File_Name As String)
        ' An exception inside a handler, or in the database update or file deletion, is recorded
        ' and the rest of the sub is skipped, so the unpacked file is kept after a failed handler.
        On Error GoTo Update_Failed
        ' id_Area is meant to be a number produced by Check_Other_Extensions_Exist, and every
        ' number from 4 to 85 that it can produce has a Case below. Example: "Week.CWD" gives 15
        ' there, so Weekly_Update.Check_Weekly_Delete_Update runs with this user and file.
        Select Case id_Area
            Case 4
                Roll_Update.Check_Roll_Record_Update(User_Name, File_Name)
            Case 5
                Roll_Update.Check_Roll_Visitors_Update(User_Name, File_Name)
            Case 6
                Roll_Update.Check_Roll_Delete_Update(User_Name, File_Name)
            Case 7
                Roll_Update.Check_Roll_Change_Date_Update(User_Name, File_Name)
            Case 8
                Roll_Update.Check_Roll_Change_Note_Update(User_Name, File_Name)
            Case 9
                Email_Signature.Check_Email_Signature(User_Name, File_Name)
            Case 10
                Finance_Update.Check_Finance_Record_Update(User_Name, File_Name)
            Case 11
                Finance_Update.Check_Finance_Delete_Update(User_Name, File_Name)
            Case 12
                Finance_Update.Check_Finance_Change_Date_Update(User_Name, File_Name)
            Case 13
                Finance_Update.Check_Finance_Change_Note_Update(User_Name, File_Name)
            Case 14
                Weekly_Update.Check_Weekly_Record_Update(User_Name, File_Name)
            Case 15
                Weekly_Update.Check_Weekly_Delete_Update(User_Name, File_Name)
            Case 16
                Weekly_Update.Check_Weekly_Change_Date_Update(User_Name, File_Name)
            Case 17
                Weekly_Update.Check_Weekly_Change_Note_Update(User_Name, File_Name)
            Case 18
                Date_Alert.Check_Alert_Date_Birthdate(User_Name, File_Name)
            Case 19
                Date_Alert.Check_Alert_Date_Individual(User_Name, File_Name)
            Case 20
                Date_Alert.Check_Alert_Date_Family(User_Name, File_Name)
            Case 21
                Visitation.Check_Visitation_Request_Record(User_Name, File_Name)
            Case 22
                Visitation.Check_Visitation_Request_Record_Deleted(User_Name, File_Name)
            Case 23
                Visitation.Check_Visitation_Request_Record_Completed(User_Name, File_Name)
            Case 24
                Visitation.Check_Visitation_Request_Record_Deleted_History(User_Name, File_Name)
            Case 25
                Visitation.Check_Visitation_Update_Notes(User_Name, File_Name)
            Case 26
                Visitation.Check_Visitation_Request_Updated(User_Name, File_Name)
            Case 27
                Visitation.Check_Visitation_Target(User_Name, File_Name)
            Case 28
                Visitation.Check_Visitation_Team(User_Name, File_Name)
            Case 29
                Visitation.Check_Visitation_Team_Order(User_Name, File_Name)
            Case 30
                Update_Watch.Check_Update_Watch(User_Name, File_Name)
            Case 31
                Message_Board.Check_Message_Board_Active_Update(User_Name, File_Name)
            Case 32
                ' Area 32 comes from RNT and goes to the roster change-note handler. Area 33, from
                ' RPU, goes to the roster record manager in a different module.
                Roster_Other_Areas.Check_Roster_Change_Note_Update(User_Name, File_Name)
            Case 33
                A_Roster_Control.Manage_Roster_Records(User_Name, File_Name)
            Case 34
                Visitation.Check_Visitation_Setup(User_Name, File_Name)
            Case 35
                Finance_Update.Check_Finance_Setup(User_Name, File_Name)
            Case 36
                Roll_Update.Check_Roll_Setup(User_Name, File_Name)
            Case 37
                Weekly_Setup.Check_Weekly_Setup(User_Name, File_Name)
            Case 38
                ChildSafe.Check_CarePlus_Records(User_Name, File_Name)
            Case 39
                ChildSafe.Check_CarePlus_Notes(User_Name, File_Name)
            Case 40
                ChildSafe_Application.Check_CarePlus_Application(User_Name, File_Name)
            Case 41
                ChildSafe_Application.Check_CarePlus_Application_Deleted(User_Name, File_Name)
            Case 42
                ChildSafe_Incident.Check_CarePlus_Incident(User_Name, File_Name)
            Case 43
                ChildSafe_Incident.Check_CarePlus_Incident_Deleted(User_Name, File_Name)
            Case 44
                ChildSafe_Referee.Check_CarePlus_Referee(User_Name, File_Name)
            Case 45
                ChildSafe_Referee.Check_CarePlus_Referee_Deleted(User_Name, File_Name)
            Case 46
                ChildSafe_Security.Check_CarePlus_Security(User_Name, File_Name)
            Case 47
                ChildSafe_Setup.Check_CarePlus_Application_Setup(User_Name, File_Name)
            Case 48
                Remove_Person.Check_Remove_Person(User_Name, File_Name)
            ' Case 49 serves both RCN and RCO files. Cases 53 and 55 below do the same for RMN/RMO
            ' and RFN/RFO.
            Case 49
                Registry_Commitment.Check_Registry_Commitment(User_Name, File_Name)
            Case 50
                Registry_Commitment.Check_Registry_Commitment_Delete(User_Name, File_Name)
            Case 51
                New_Item.Check_Registry_new_Item(User_Name, File_Name)
            Case 52
                Suburb_Added.Check_Suburb_Added_new_Item(User_Name, File_Name)
            Case 53
                Registry_Marriage.Check_Registry_Marriage_Commitment(User_Name, File_Name)
            Case 54
                Registry_Marriage.Check_Registry_Marriage_Delete(User_Name, File_Name)
            Case 55
                Registry_Funeral.Check_Registry_Funeral_Commitment(User_Name, File_Name)
            Case 56
                Registry_Funeral.Check_Registry_Funeral_Delete(User_Name, File_Name)
            Case 57
                Occupation_Added.Check_Occupation_Added_new_Item(User_Name, File_Name)
            Case 58
                ' Registry_Setup has two entry points: 58 from RSP here, and 60 from RSO further
                ' down.
                Registry_Setup.Check_Registry_Setup(User_Name, File_Name)
            Case 59
                Family_File_Setup_Values.Check_Family_File_Setup(User_Name, File_Name)
            Case 60
                Registry_Setup.Check_Registry_Options_Setup(User_Name, File_Name)
            Case 61
                Email_SMS_List.Check_New_List_Setup(User_Name, File_Name)
            Case 62
                Email_SMS_List.Check_Updated_List_Setup(User_Name, File_Name)
            Case 63
                Email_SMS_List.Check_Resaved_List_Setup(User_Name, File_Name)
            Case 64
                Vision_Statment.Check_Vision_Setup(User_Name, File_Name)
            Case 65
                School_Year.Check_School_Year_Setup(User_Name, File_Name)
            Case 66
                Group_Individual_Details.Check_Group_History_Setup(User_Name, File_Name)
            Case 67
                Tagging_Function.Check_Tagging_Setup(User_Name, File_Name)
            Case 68
                Group_Individual_Details.Check_Group_Details(User_Name, File_Name)
            Case 69
                Group_Individual_Details.Check_Group_Change_Details(User_Name, File_Name)
            Case 70
                Booking.Check_Venue_Booking(User_Name, File_Name)
            Case 71
                booking_Setup.Check_Venue_Booking_Item(User_Name, File_Name)
            Case 72
                booking_Setup.Check_Venue_Booking_Setup(User_Name, File_Name)
            Case 73
                Library_Setup.Check_Library_Setup(User_Name, File_Name)
            Case 74
                Library_Manager.Check_Library_Manager(User_Name, File_Name)
            Case 75
                Cloud_Format.Check_Format_Manage(User_Name, File_Name)
            Case 76
                Mapping_Setup.Check_Mapping_Setup(User_Name, File_Name)
            ' Area 77 comes from MMG, which Test_If_Other_Areas answers 0 for.
            Case 77
                Portrait_Manager.Check_Manage_Portraits(User_Name, File_Name)
            Case 78
                Asset_Setup.Check_Asset_Setup(User_Name, File_Name)
            Case 79
                Class_Room_Setup.Check_Class_Setup(User_Name, File_Name)
            Case 80
                Asset_Control_Centre.Asset_Control_Centre_Routine(User_Name, File_Name)
            Case 81
                Asset_Manager.Update_Asset_Portrait(User_Name, File_Name)
            Case 82
                Asset_Manager.Update_Asset_Alerts(User_Name, File_Name)
            Case 83
                A_Properties_Central_Control.Class_Room_People_Properties(User_Name, File_Name)
            Case 84
                Properties_Portraits.Update_Class_Room_Portrait_Control(User_Name, File_Name)
            ' ANA, numbered 85 after CSO at 83 and CPP at 84.
            Case 85
                Asset_Manager.Update_Asset_New_Setup_Item(User_Name, File_Name)
        End Select

        ' Runs once after every dispatch that raised no error, whichever handler ran or whether any did.
        Update_Common.Cloud_Main_Db_Update()
        ' The file removed is whatever Current_Unpacked_file names at this moment, not the
        ' File_Name passed to the handler.
        If File.Exists(Current_Unpacked_file) Then
            File.Delete(Current_Unpacked_file)
        End If
        ' Exit Sub stops the success path from running on into the Update_Failed label and logging
        ' an error that never happened.
        Exit Sub

Update_Failed:
        ' Err.GetException returns the exception behind the current On Error jump, so Error_Record
        ' receives an Exception here just as it does in Test_If_Other_Areas.
        Error_Record(1, Information.Err.GetException())

    End Sub

    ''' <summary>
    ''' Index a pairs a search pattern in Find_To_find with its bare extension in Find_To_Ignore at
    ''' the same index, and the index itself sets the sequence.
    ''' </summary>
    Public Sub Set_File_Import_Order(ByRef Find_To_find() As String, ByRef Find_To_Ignore() As String)
        ' ReDim without Preserve discards whatever the caller's arrays held and gives each one 101
        ' slots, 0 to 100. Only 0 to 48 are filled below, so slots 49 to 100 stay Nothing.
        ReDim Find_To_find(100)
        ReDim Find_To_Ignore(100)
        Dim a As Integer = 0
        ' Codes the mapping's comments call setup, family-file or list files (SUB, OCC, FMS, LSN,
        ' LRD, LSU, then the RSU/VSU/WSU setups) take the first slots, ahead of the record codes
        ' further down.
        Find_To_find(a) = "*.SUB"
        Find_To_Ignore(a) = "SUB"
        a += 1
        Find_To_find(a) = "*.OCC"
        Find_To_Ignore(a) = "OCC"
        a += 1
        Find_To_find(a) = "*.FMS"
        Find_To_Ignore(a) = "FMS"
        a += 1
        Find_To_find(a) = "*.LSN"
        Find_To_Ignore(a) = "LSN"
        a += 1
        Find_To_find(a) = "*.LRD"
        Find_To_Ignore(a) = "LRD"
        a += 1
        Find_To_find(a) = "*.LSU"
        Find_To_Ignore(a) = "LSU"
        a += 1
        Find_To_find(a) = "*.RSU"
        Find_To_Ignore(a) = "RSU"
        a += 1
        Find_To_find(a) = "*.VSU"
        Find_To_Ignore(a) = "VSU"
        a += 1
        Find_To_find(a) = "*.WSU"
        Find_To_Ignore(a) = "WSU"
        a += 1
        Find_To_find(a) = "*.CSP"
        Find_To_Ignore(a) = "CSP"
        a += 1
        Find_To_find(a) = "*.RNI"
        Find_To_Ignore(a) = "RNI"
        a += 1
        Find_To_find(a) = "*.RSP"
        Find_To_Ignore(a) = "RSP"
        a += 1
        Find_To_find(a) = "*.VBI"
        Find_To_Ignore(a) = "VBI"
        a += 1
        Find_To_find(a) = "*.VBS"
        Find_To_Ignore(a) = "VBS"
        a += 1
        Find_To_find(a) = "*.LBS"
        Find_To_Ignore(a) = "LBS"
        a += 1
        ' This is the only entry without the "*." prefix and is stored the same way in both
        ' arrays. At index 15 it sits between the setup entries and the CLN/CLP/CLU entries.
        Find_To_find(a) = "Refresh DB"
        Find_To_Ignore(a) = "Refresh DB"
        a += 1
        ' CLN, CLP and CLU here, and RDT below, have no area number in
        ' Check_Other_Extensions_Exist and are not tested in Test_If_Other_Areas.
        Find_To_find(a) = "*.CLN"
        Find_To_Ignore(a) = "CLN"
        a += 1
        Find_To_find(a) = "*.CLP"
        Find_To_Ignore(a) = "CLP"
        a += 1
        Find_To_find(a) = "*.CLU"
        Find_To_Ignore(a) = "CLU"
        a += 1
        Find_To_find(a) = "*.PDL"
        Find_To_Ignore(a) = "PDL"
        a += 1
        Find_To_find(a) = "*.GCH"
        Find_To_Ignore(a) = "GCH"
        a += 1
        Find_To_find(a) = "*.VTA"
        Find_To_Ignore(a) = "VTA"
        a += 1
        Find_To_find(a) = "*.RPU"
        Find_To_Ignore(a) = "RPU"
        a += 1
        Find_To_find(a) = "*.RDT"
        Find_To_Ignore(a) = "RDT"
        a += 1
        ' The CarePlus entries list only CPU, CAP, CIP and CRP, the first code of each pair. CPN,
        ' CPD, CID and CDR have no slot of their own.
        Find_To_find(a) = "*.CPU"
        Find_To_Ignore(a) = "CPU"
        a += 1
        Find_To_find(a) = "*.CAP"
        Find_To_Ignore(a) = "CAP"
        a += 1
        Find_To_find(a) = "*.CIP"
        Find_To_Ignore(a) = "CIP"
        a += 1
        Find_To_find(a) = "*.CRP"
        Find_To_Ignore(a) = "CRP"
        a += 1
        Find_To_find(a) = "*.RCN"
        Find_To_Ignore(a) = "RCN"
        a += 1
        Find_To_find(a) = "*.RCO"
        Find_To_Ignore(a) = "RCO"
        a += 1
        Find_To_find(a) = "*.RCD"
        Find_To_Ignore(a) = "RCD"
        a += 1
        Find_To_find(a) = "*.RMN"
        Find_To_Ignore(a) = "RMN"
        a += 1
        Find_To_find(a) = "*.RMO"
        Find_To_Ignore(a) = "RMO"
        a += 1
        Find_To_find(a) = "*.RMD"
        Find_To_Ignore(a) = "RMD"
        a += 1
        Find_To_find(a) = "*.RFN"
        Find_To_Ignore(a) = "RFN"
        a += 1
        Find_To_find(a) = "*.RFO"
        Find_To_Ignore(a) = "RFO"
        a += 1
        Find_To_find(a) = "*.RFD"
        Find_To_Ignore(a) = "RFD"
        a += 1
        Find_To_find(a) = "*.VBN"
        Find_To_Ignore(a) = "VBN"
        a += 1
        Find_To_find(a) = "*.LBR"
        Find_To_Ignore(a) = "LBR"
        a += 1
        ' The asset and class-room codes from AST to MMG, indices 39 to 47, come last before the
        ' catch-all. They correspond to area numbers 77 to 85 in the mapping.
        Find_To_find(a) = "*.AST"
        Find_To_Ignore(a) = "AST"
        a += 1
        Find_To_find(a) = "*.ANA"
        Find_To_Ignore(a) = "ANA"
        a += 1
        Find_To_find(a) = "*.ANF"
        Find_To_Ignore(a) = "ANF"
        a += 1
        Find_To_find(a) = "*.APF"
        Find_To_Ignore(a) = "APF"
        a += 1
        Find_To_find(a) = "*.ALF"
        Find_To_Ignore(a) = "ALF"
        a += 1
        Find_To_find(a) = "*.CST"
        Find_To_Ignore(a) = "CST"
        a += 1
        Find_To_find(a) = "*.CSO"
        Find_To_Ignore(a) = "CSO"
        a += 1
        Find_To_find(a) = "*.CPP"
        Find_To_Ignore(a) = "CPP"
        a += 1
        Find_To_find(a) = "*.MMG"
        Find_To_Ignore(a) = "MMG"
        a += 1
        ' The "*.*" pattern at index 48 matches any file. Codes with no slot of their own, such as
        ' CRR, CFU, VRQ, ESG, MSG or TGG, can only be matched by this entry in the list.
        Find_To_find(a) = "*.*"
        Find_To_Ignore(a) = "*.*"
    End Sub

    ''' <summary>
    ''' ReDim to (-1) leaves each array empty, with Length 0 and UBound -1, rather than Nothing.
    ''' Code that reads UBound, or appends with ReDim Preserve to UBound + 1, therefore starts
    ''' cleanly at index 0. ReDim creates a new array, so any other reference still holding an old
    ''' array keeps its entries.
    ''' </summary>
    Public Sub Redim_ID_Swaps()
        ' The 68 tables are each reset as a triple: New_ID_..._Mac, Old_ID_... and New_ID_....
        ' Adding a new ID table means adding all three lines here, or its entries carry over from
        ' the previous call.
        ReDim New_ID_Person_File_Mac(-1)
        ReDim Old_ID_Person_File(-1)
        ReDim New_ID_Person_File(-1)
        ReDim New_ID_Family_File_Mac(-1)
        ReDim Old_ID_Family_File(-1)
        ReDim New_ID_Family_File(-1)
        ReDim New_ID_Roster_Person_File_Mac(-1)
        ReDim Old_ID_Roster_Person_File(-1)
        ReDim New_ID_Roster_Person_File(-1)
        ReDim New_ID_Roster_Date_File_Mac(-1)
        ReDim Old_ID_Roster_Date_File(-1)
        ReDim New_ID_Roster_Date_File(-1)
        ReDim New_ID_Roster_Team_File_Mac(-1)
        ReDim Old_ID_Roster_Team_File(-1)
        ReDim New_ID_Roster_Team_File(-1)
        ReDim New_ID_Roster_Project_File_Mac(-1)
        ReDim Old_ID_Roster_Project_File(-1)
        ReDim New_ID_Roster_Project_File(-1)
        ReDim New_ID_Roster_Duty_File_Mac(-1)
        ReDim Old_ID_Roster_Duty_File(-1)
        ReDim New_ID_Roster_Duty_File(-1)
        ReDim New_ID_Roster_Master_Duty_File_Mac(-1)
        ReDim Old_ID_Roster_Master_Duty_File(-1)
        ReDim New_ID_Roster_Master_Duty_File(-1)
        ReDim New_ID_Visitation_File_Mac(-1)
        ReDim Old_ID_Visitation_File(-1)
        ReDim New_ID_Visitation_File(-1)
        ReDim New_ID_Finance_File_Mac(-1)
        ReDim Old_ID_Finance_File(-1)
        ReDim New_ID_Finance_File(-1)
        ReDim New_ID_Roll_File_Mac(-1)
        ReDim Old_ID_Roll_File(-1)
        ReDim New_ID_Roll_File(-1)
        ReDim New_ID_Weekly_File_Mac(-1)
        ReDim Old_ID_Weekly_File(-1)
        ReDim New_ID_Weekly_File(-1)
        ReDim New_ID_Weekly_Sub_File_Mac(-1)
        ReDim Old_ID_Weekly_Sub_File(-1)
        ReDim New_ID_Weekly_Sub_File(-1)
        ReDim New_ID_Careplus_Application_File_Mac(-1)
        ReDim Old_ID_Careplus_Application_File(-1)
        ReDim New_ID_Careplus_Application_File(-1)
        ReDim New_ID_Careplus_Incident_File_Mac(-1)
        ReDim Old_ID_Careplus_Incident_File(-1)
        ReDim New_ID_Careplus_Incident_File(-1)
        ReDim New_ID_Careplus_Referee_File_Mac(-1)
        ReDim Old_ID_Careplus_Referee_File(-1)
        ReDim New_ID_Careplus_Referee_File(-1)
        ReDim New_ID_Careplus_Security_File_Mac(-1)
        ReDim Old_ID_Careplus_Security_File(-1)
        ReDim New_ID_Careplus_Security_File(-1)
        ReDim New_ID_Careplus_Compliance_File_Mac(-1)
        ReDim Old_ID_Careplus_Compliance_File(-1)
        ReDim New_ID_Careplus_Compliance_File(-1)
        ReDim New_ID_Careplus_Risk_File_Mac(-1)
        ReDim Old_ID_Careplus_Risk_File(-1)
        ReDim New_ID_Careplus_Risk_File(-1)
        ReDim New_ID_Careplus_Status_File_Mac(-1)
        ReDim Old_ID_Careplus_Status_File(-1)
        ReDim New_ID_Careplus_Status_File(-1)
        ReDim New_ID_Careplus_Review_File_Mac(-1)
        ReDim Old_ID_Careplus_Review_File(-1)
        ReDim New_ID_Careplus_Review_File(-1)
        ReDim New_ID_Careplus_Procedure_File_Mac(-1)
        ReDim Old_ID_Careplus_Procedure_File(-1)
        ReDim New_ID_Careplus_Procedure_File(-1)
        ReDim New_ID_Careplus_Event_File_Mac(-1)
        ReDim Old_ID_Careplus_Event_File(-1)
        ReDim New_ID_Careplus_Event_File(-1)
        ReDim New_ID_Careplus_Comment_File_Mac(-1)
        ReDim Old_ID_Careplus_Comment_File(-1)
        ReDim New_ID_Careplus_Comment_File(-1)
        ReDim New_ID_Careplus_Incident_Field_File_Mac(-1)
        ReDim Old_ID_Careplus_Incident_Field_File(-1)
        ReDim New_ID_Careplus_Incident_Field_File(-1)
        ReDim New_ID_Commitment_Record_File_Mac(-1)
        ReDim Old_ID_Commitment_Record_File(-1)
        ReDim New_ID_Commitment_Record_File(-1)
        ReDim New_ID_Commitment_List_Record_File_Mac(-1)
        ReDim Old_ID_Commitment_List_Record_File(-1)
        ReDim New_ID_Commitment_List_Record_File(-1)
        ReDim New_ID_Sponsor_Record_File_Mac(-1)
        ReDim Old_ID_Sponsor_Record_File(-1)
        ReDim New_ID_Sponsor_Record_File(-1)
        ReDim New_ID_Location_Record_File_Mac(-1)
        ReDim Old_ID_Location_Record_File(-1)
        ReDim New_ID_Location_Record_File(-1)
        ReDim New_ID_Officiating_Record_File_Mac(-1)
        ReDim Old_ID_Officiating_Record_File(-1)
        ReDim New_ID_Officiating_Record_File(-1)
        ReDim New_ID_Director_Record_File_Mac(-1)
        ReDim Old_ID_Director_Record_File(-1)
        ReDim New_ID_Director_Record_File(-1)
        ReDim New_ID_Interment_Record_File_Mac(-1)
        ReDim Old_ID_Interment_Record_File(-1)
        ReDim New_ID_Interment_Record_File(-1)
        ReDim New_ID_Suburb_Record_File_Mac(-1)
        ReDim Old_ID_Suburb_Record_File(-1)
        ReDim New_ID_Suburb_Record_File(-1)
        ReDim New_ID_Marriage_Record_File_Mac(-1)
        ReDim Old_ID_Marriage_Record_File(-1)
        ReDim New_ID_Marriage_Record_File(-1)
        ReDim New_ID_Funeral_Record_File_Mac(-1)
        ReDim Old_ID_Funeral_Record_File(-1)
        ReDim New_ID_Funeral_Record_File(-1)
        ReDim New_ID_Occupation_Record_File_Mac(-1)
        ReDim Old_ID_Occupation_Record_File(-1)
        ReDim New_ID_Occupation_Record_File(-1)
        ReDim New_ID_Status_Record_File_Mac(-1)
        ReDim Old_ID_Status_Record_File(-1)
        ReDim New_ID_Status_Record_File(-1)
        ReDim New_ID_Groups_Record_File_Mac(-1)
        ReDim Old_ID_Groups_Record_File(-1)
        ReDim New_ID_Groups_Record_File(-1)
        ReDim New_ID_Ministry_Record_File_Mac(-1)
        ReDim Old_ID_Ministry_Record_File(-1)
        ReDim New_ID_Ministry_Record_File(-1)
        ReDim New_ID_In_Date_Record_File_Mac(-1)
        ReDim Old_ID_In_Date_Record_File(-1)
        ReDim New_ID_In_Date_Record_File(-1)
        ReDim New_ID_Flexi_Record_File_Mac(-1)
        ReDim Old_ID_Flexi_Record_File(-1)
        ReDim New_ID_Flexi_Record_File(-1)
        ReDim New_ID_Family_Group_Record_File_Mac(-1)
        ReDim Old_ID_Family_Group_Record_File(-1)
        ReDim New_ID_Family_Group_Record_File(-1)
        ReDim New_ID_Family_Date_Record_File_Mac(-1)
        ReDim Old_ID_Family_Date_Record_File(-1)
        ReDim New_ID_Family_Date_Record_File(-1)
        ReDim New_ID_Medical_Record_File_Mac(-1)
        ReDim Old_ID_Medical_Record_File(-1)
        ReDim New_ID_Medical_Record_File(-1)
        ReDim New_ID_Relationship_Record_File_Mac(-1)
        ReDim Old_ID_Relationship_Record_File(-1)
        ReDim New_ID_Relationship_Record_File(-1)
        ReDim New_ID_List_Record_File_Mac(-1)
        ReDim Old_ID_List_Record_File(-1)
        ReDim New_ID_List_Record_File(-1)
        ' From here the Relationship, Venue_Booking and Booking tables use a Match suffix in place
        ' of Record_File, but they are emptied the same way.
        ReDim New_ID_Relationship_Match_Mac(-1)
        ReDim Old_ID_Relationship_Match(-1)
        ReDim New_ID_Relationship_Match(-1)
        ReDim New_ID_Venue_Booking_Match_Mac(-1)
        ReDim Old_ID_Venue_Booking_Match(-1)
        ReDim New_ID_Venue_Booking_Match(-1)
        ReDim New_ID_Booking_Room_Match_Mac(-1)
        ReDim Old_ID_Booking_Room_Match(-1)
        ReDim New_ID_Booking_Room_Match(-1)
        ReDim New_ID_Booking_Venue_Match_Mac(-1)
        ReDim Old_ID_Booking_Venue_Match(-1)
        ReDim New_ID_Booking_Venue_Match(-1)
        ReDim New_ID_Booking_Admin_Match_Mac(-1)
        ReDim Old_ID_Booking_Admin_Match(-1)
        ReDim New_ID_Booking_Admin_Match(-1)
        ReDim New_ID_Booking_Event_Match_Mac(-1)
        ReDim Old_ID_Booking_Event_Match(-1)
        ReDim New_ID_Booking_Event_Match(-1)
        ReDim New_ID_Library_Project_Mac(-1)
        ReDim Old_ID_Library_Project(-1)
        ReDim New_ID_Library_Project(-1)
        ReDim New_ID_Library_Asset_Mac(-1)
        ReDim Old_ID_Library_Asset(-1)
        ReDim New_ID_Library_Asset(-1)
        ReDim New_ID_Library_Catagory_Mac(-1)
        ReDim Old_ID_Library_Catagory(-1)
        ReDim New_ID_Library_Catagory(-1)
        ReDim New_ID_Library_Resource_Mac(-1)
        ReDim Old_ID_Library_Resource(-1)
        ReDim New_ID_Library_Resource(-1)
        ReDim New_ID_Library_History_Mac(-1)
        ReDim Old_ID_Library_History(-1)
        ReDim New_ID_Library_History(-1)
        ' Filters_Sort and Filters are separate triples, and each is emptied independently.
        ReDim New_ID_Filters_Sort_Mac(-1)
        ReDim Old_ID_Filters_Sort(-1)
        ReDim New_ID_Filters_Sort(-1)
        ReDim New_ID_Filters_Mac(-1)
        ReDim Old_ID_Filters(-1)
        ReDim New_ID_Filters(-1)
        ReDim New_ID_Asset_Category_Mac(-1)
        ReDim Old_ID_Asset_Category(-1)
        ReDim New_ID_Asset_Category(-1)
        ReDim New_ID_Asset_Status_Mac(-1)
        ReDim Old_ID_Asset_Status(-1)
        ReDim New_ID_Asset_Status(-1)
        ReDim New_ID_Asset_Location_Mac(-1)
        ReDim Old_ID_Asset_Location(-1)
        ReDim New_ID_Asset_Location(-1)
        ReDim New_ID_Department_Mac(-1)
        ReDim Old_ID_Department(-1)
        ReDim New_ID_Department(-1)
        ReDim New_ID_Class_Mac(-1)
        ReDim Old_ID_Class(-1)
        ReDim New_ID_Class(-1)
        ReDim New_ID_Asset_Record_File_Mac(-1)
        ReDim Old_ID_Asset_Record_File(-1)
        ReDim New_ID_Asset_Record_File(-1)
        ' The three class tables close the list, using lower-case "id" in their names (Student_id,
        ' Adult_id, Teacher_id). New names must be spelled exactly as declared.
        ReDim New_ID_Class_Student_id_Mac(-1)
        ReDim Old_ID_Class_Student_id(-1)
        ReDim New_ID_Class_Student_id(-1)
        ReDim New_ID_Class_Adult_id_Mac(-1)
        ReDim Old_ID_Class_Adult_id(-1)
        ReDim New_ID_Class_Adult_id(-1)
        ReDim New_ID_Class_Teacher_id_Mac(-1)
        ReDim Old_ID_Class_Teacher_id(-1)
        ReDim New_ID_Class_Teacher_id(-1)
    End Sub

End Module
