Imports System.IO
Imports Xceed.Ftp
Imports Xceed.Zip

''' <summary>
''' Process-wide settings, file lists and ID renumbering tables. They are shared by all areas for
''' the life of the host.
''' </summary>
Partial Public Module Startup_Shutdown
    ' Ersgbn possible zip import settings
    ' 1 Roster
    ' 2  Roll
    ' 3 Finance
    ' 4 Alerts
    ' 5 Weekly
    ' 6 Registry Setup
    ' 7 CarePlus.xmlss
    ' 8 Login Details Setup
    ' 9 CarePlus
    ' 10 whole Roster
    ' 11 a roster file  mnn.roster
    ' 12 whole Roll
    ' 13 a Roll file mnn.roll
    ' 14 whole Time Line wlk
    ' 15 Alert filec

    ' set up
    Public Ini_File As String ' Control File for the server
    Public Secondary_Ini_File As String ' Control File for user information

    Public Bible_File As String
    Public Lectionary_File As String

    Public Visitor_Model_File As String
    Public Abody_Model_File As String
    Public Front_Face_Model_File As String

    ''' <summary>
    ''' This field is declared without an As clause, so it is typed Object and holds a boxed Integer
    ''' 25. It compiles only with Option Strict Off.
    ''' </summary>
    Public File_Index_Time_Max = 25

    Public Admin_P() As String = {"<ADMIN_USER>", "<ADMIN_PASSWORD>"} ' this password for the format stream settings
    Public SuperID As String = "<SUPER_ID>"

    ' generiefc Directory
    Public Default_Directory As String
    Public TXT_File_4M_Directories() As String
    Public Out_Going_Files As String
    Public Utilities_Folder As String
    ' file details

    Public Password_File As String ' this is the password file
    Public f_Shared_Settings_File As String ' this is the password file convereted type file and used to anwswerwith setting file
    Public csv_Crypt_File() As String
    Public xml_Crypt_File() As String
    Public ini_Crypt_File() As String
    Public Data_Crypt_File() As String
    Public Transfer_File() As String
    Public Found_File() As String
    Public Found_File_Short() As String

    Public sub_Child_Decrpt_File() As String
    Public no_Child_E_File() As String
    ' file decalre
    Public No_File_Hold_File() As String
    Public No_File_Hold_Crypt_File() As String
    Public No_File_Crypt_Hold_File() As String

    Public Child_Decrpt_File() As String
    Public Child_E_File() As String
    ' file decalre
    Public Child_File_Hold_File() As String
    Public Child_File_Hold_Crypt_File() As String
    Public Child_File_Crypt_Hold_File() As String

    ' Directory file holder

    Public Mobile_Excluded_File() As String '  File components that are excluded
    Public Mobile_Excluded_File_String() As String '   strings that have two sets of characters to defin 

    Public M_File_Content_Temp() As String

    ' field Comparisons two tables values to check the difference
    Public M_data As String
    Public file_Output As String

    Public ChildSafe_CSU_HD() As String ' Header file CareLink Facility comparison values
    Public ChildSafe_CSU_DATE() As String ' CareLink Facility comparison values dates
    Public ChildSafe_CSU_NOTE() As String ' CareLink Facility comparison values dats notes
    Public ChildSafe_CPU_HD() As String ' Header file elink comparison values
    Public ChildSafe_CPU_DATE() As String ' elink comparison values dates
    Public ChildSafe_CPU_NOTE() As String ' elink comparison values dats notes
    Public ChildSafe_CRU_HD() As String ' Header file CarePlus comparison values
    Public ChildSafe_CRU_DATE() As String ' CarePlus comparison values dates
    Public ChildSafe_CRU_NOTE() As String ' CarePlus comparison values dats notes

    Public Alert_Date_CAD() As String ' CarePlus comparison values dates

    Public Weekly_WUH() As String ' CarePlus comparison values dates
    Public Weekly_WUH_DATE() As String ' CarePlus comparison values dates
    Public Weekly_WUH_NOTE() As String ' CarePlus comparison values dats notes

    Public Roll_RUH() As String ' CarePlus comparison values dates
    Public Roll_RUH_DATE() As String ' CarePlus comparison values dates
    Public Roll_RUH_NOTE() As String ' CarePlus comparison values dats notes

    Public Finance_FUH() As String ' CarePlus comparison values dates
    Public Finance_FUH_DATE() As String ' CarePlus comparison values dates
    Public Finance_FUH_NOTE() As String ' CarePlus comparison values dats notes
    Public Finance_FUH_EXP() As String ' CarePlus comparison values dats notes

    Public Roster_RNH_Date() As String ' date values for Roster
    Public Roster_RNH_Notes() As String ' notes values for Roster

    ''' <summary>
    ''' These ID_*_ID arrays are separate from the Old/New renumbering groups further down.
    ''' Redim_ID_Swaps does not reset them.
    ''' </summary>
    Public ID_Person_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Family_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roster_Person_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roster_Team_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roster_Project_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roster_Duty_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roster_Date_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Visitation_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Finance_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Roll_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Weekly_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Weekly_Sub_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Application_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Incident_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Referee_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Security_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Compliance_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Risk_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Status_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Review_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Procedure_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Event_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Comment_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Careplus_Incident_Field_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Commitment_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Commitment_List_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Sponsor_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Location_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Officiating_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Director_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Interment_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Suburb_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Marriage_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Funeral_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Occupation_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Status_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Groups_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Ministry_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_In_Date_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Flexi_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Family_Group_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Family_Date_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Medical_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Relationship_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_List_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Relationship_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Venue_Booking_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Booking_Room_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Booking_Venue_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Booking_Admin_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Booking_Event_Match_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Library_Project_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Library_Asset_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Library_Catagory_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Library_Resource_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Library_History_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Filters_Sort_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Filters_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Asset_Category_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Asset_Status_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Asset_Location_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Department_ID() As Integer ' ID RENUMBER OF PERSON FILE
    ''' <summary>
    ''' ID_Room_ID has no matching _Mac, Old and New group in this module.
    ''' </summary>
    Public ID_Room_ID() As Integer ' ID RENUMBER OF PERSON FILE


    Public ID_Asset_Record_File_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Class_Person_File_ID() As Integer ' ID RENUMBER OF PERSON FILE

    ''' <summary>
    ''' The Event and Pastoral_Care arrays have no Old/New renumbering group here, and
    ''' Redim_ID_Swaps does not touch them.
    ''' </summary>
    Public ID_Event_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Event_Extended_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Event_Supply_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Event_People_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Event_Guest_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public ID_Pastoral_Care_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Pastoral_Care_Cases_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Pastoral_Care_Help_ID() As Integer ' ID RENUMBER OF PERSON FILE
    Public ID_Pastoral_Care_Action_ID() As Integer ' ID RENUMBER OF PERSON FILE

    Public C_Pastor_file_Report As String
    Public C_Pastor_file_Report_File As String

    Public C_Pastor_Month_Report() As String
    Public C_Pastor_Month_Report_File() As String
    Public C_Pastor_Month_Report_File_Name() As String
    Public C_Pastor_Month_Report_File_HD As String

    Public C_Pastor_Year_Report() As String
    Public C_Pastor_Year_Report_File() As String
    Public C_Pastor_Year_Report_File_Name() As String
    Public C_Pastor_Year_Report_File_HD As String
        ' setup files alpahbeical
        Public Compare_File_Profile() As String        'temp_unpack_file
        Public Compress_File_Zip() As String        'temp_unpack_file
        Public File_Template_List() As String

        Public FFTP_FileSystemBrowser_Yes() As String
        Public Zip_Open_File() As String
        Public F_Zip_YesNo() As String
        Public Ftp_Yes_No() As String

    ''' <summary>
    ''' Renumbering groups start here. Each is a String _Mac array, an Integer Old_ID array and an
    ''' Integer New_ID array for one record type. All of them are Nothing until Redim_ID_Swaps first
    ''' runs, so taking UBound before that call throws.
    ''' </summary>












































































    ''' <summary>
    ''' Class students, adults and teachers each have their own renumbering group. The single
    ''' ID_Class_Person_File_ID array above is not part of any of these groups.
    ''' </summary>



End Module
