' Holds the program's shared state: database connections, data adapters, datasets, row counts,
' folder paths and mode flags that the other modules read and set. main runs startup in a fixed
' order: screen scaling, startup values, folder resolution, then the check for a pending church
' load. Folder resolution first picks the data drive or folder, then builds the local, settings,
' network and error-log paths from it. Check_if_loaded_from_Pastoral_Care reads its marker from
' local_setting_path, so set_path1 must run before it.
Imports System.Data.OleDb
Imports System.IO
Imports System.Math

Module Startup_Shutdown
    Public completed_cloud_process As Integer
    Public MaxRowSE As Integer
    Public global_From_path As String
    Public Windows_ReScale As Integer
    ''' <summary>
    ''' The tick count is reduced modulo Integer.MaxValue so the seed fits the Integer parameter of
    ''' the Random constructor.
    ''' </summary>
    Public Random_Object As New System.Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    Public Carriage_R_D As String = vbCrLf & vbCrLf
    Public SE_dsNewRow As DataRow
    Public Local_Path As String
    Public current_edition As String
    Public network_file As Integer
    Public extra_resources As Integer
    Public global_upgrade_active As Integer
    Public Data_Base As String
    Public New_DB, adoconnection, con As OleDbConnection
    Public da As OleDbDataAdapter, trn As Object
    Public Upgrade_Null_Field As Integer
    Public NEWdataAdapterE As OleDbDataAdapter
    Public dataAdapterV As OleDbDataAdapter   ' Create a data adapter and dataset to fill
    Public dataAdapterE As OleDbDataAdapter
    Public dataAdapter0 As OleDbDataAdapter, dataAdapter1 As OleDbDataAdapter, dataAdapter2 As OleDbDataAdapter, dataAdapter3 As OleDbDataAdapter, dataAdapter4 As OleDbDataAdapter
    Public NEW_Dtset_S_E As New DataSet
    Public Dtset_S_V As New DataSet, Dtset_M_V As New DataSet, Dtset_S_E As New DataSet, Dtset_M_E As New DataSet
    Public Db_password As String
    Public Single_Assigned_to_dataAdapter As String
    ''' <summary>
    ''' Index range 0 to 4 gives five slots, one for each of dataAdapter0 to dataAdapter4;
    ''' MaxRows_M_V and MaxRows_M_E below use the same range.
    ''' </summary>
    Public Tables_Assigned_to_dataAdapter(4) As String
    Public Upgrade_DB_Path As String
    Public Error_Log_Path As String
    Public Maxrows_S_V As Integer
    ''' <summary>
    ''' MaxRows_S_E holds the last row index of the most recent single-table load, so an empty
    ''' result leaves it at -1.
    ''' </summary>
    Public MaxRows_M_V(4) As Integer, MaxRows_M_E(4) As Integer, MaxRows_S_E As Integer
    Public From_path As String
    Public To_path As String
    Public Church_Path As String
    Public Pc_program_to_run As String
    Public Pc As String
    Public local_PC_Data_Folder As String
    Private pth As String
    Public path As String, root_path As String
    Public Data_Base_Old As String
    Public Tables_Not_to_Add_records_To() As String
    Public local_data_drive As String
    Public local_setting_path As String
    Public Global_path As String, Global_DB As String
    Public network_mode As Integer, network_path As String
    Public DB_to_convert As Integer, pass1 As Integer, previous_on_network As Integer, edition_converted As Integer
    Public Database_Upgrading As Integer, Pre_DB_Upgrade As String
    Public Memory_of_From_Path As String, Base_to_path As String, Base_From_path As String
    Public USB_Delpoyment_Active As Integer
    Public passa As String, passb As String, passc As String, passd As String, passe As String
    Public Load_church_to_Specific_Postion As Integer
    Public Dummy As EventArgs


    ''' <summary>
    ''' Any exception from these steps is caught here and passed to err with the "Startup" tag, and
    ''' the remaining steps are skipped.
    ''' </summary>
    Public Sub main()
        Try
            Scale_Mode_Determine()
            Set_Startup_Values()
            set_path1()
            Check_if_loaded_from_Pastoral_Care()
        Catch ex As Exception
            err("Startup", ex, "", 0)
        End Try
    End Sub

    Public Sub Check_if_loaded_from_Pastoral_Care()
        ' This function checks if this program is to Load A church
        Load_church_to_Specific_Postion = -1
        Dim Path_As_Local_Settings As String
        Path_As_Local_Settings = local_setting_path & "Activate_Conversion.dat"
        If IO.File.Exists(Path_As_Local_Settings) Then
            Dim reader As New System.IO.StreamReader(Path_As_Local_Settings)
            ' The first line must parse as an integer; otherwise CInt throws and the exception
            ' reaches main's handler.
            Load_church_to_Specific_Postion = CInt(reader.ReadLine)
            ' A value of 8 is treated the same as no requested position.
            If Load_church_to_Specific_Postion = 8 Then Load_church_to_Specific_Postion = -1
            reader.Close()
            reader.Dispose()
            ' The marker is deleted after it is read, so each request is acted on once.
            IO.File.Delete(Path_As_Local_Settings)
        End If
    End Sub

    Public Sub set_path1()

        ' root_path is set before find_local_drive because that routine looks for
        ' local_data_drive.dat under root_path.
        root_path = Application.StartupPath & "\"

        find_local_drive()
        Local_Path = local_data_drive & local_PC_Data_Folder & "\"
        local_setting_path = local_data_drive & local_PC_Data_Folder & "\Local_settings\"
        ' If Network.dat exists, its whole text becomes the data path and network mode is switched
        ' on (-1); otherwise the path is the local data folder.
        If System.IO.File.Exists(Local_Path & "local_settings\Network.dat") = True Then
            Dim reader As New System.IO.StreamReader(Local_Path & "local_settings\Network.dat")
            path = reader.ReadToEnd()
            reader.Close()
            reader.Dispose()
            network_mode = -1
            network_path = path
        Else
            path = local_data_drive & local_PC_Data_Folder
            network_mode = 0
        End If
        ' Error logs follow the chosen data path, so in network mode they are written under the
        ' network folder.
        Error_Log_Path = path & "\Error_Log\"

    End Sub

    Public Sub find_local_drive()
        ' Any runtime error in this routine jumps to the handler, which falls back to the default
        ' folder on the system drive.
        On Error GoTo local_drive
        Dim local_PC_Data_Folder_path1, my_documents_path As String
        Dim system_Dir, system_drive As String, cnt As Integer, check_string As String
        my_documents_path = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
        system_Dir = Environment.SystemDirectory
        ' For example, a SystemDirectory of C:\Windows\system32 gives C:\, so the default becomes
        ' C:\Pastoral_Care_Data\.
        system_drive = Left(system_Dir, 3)
        local_PC_Data_Folder_path1 = system_drive & "Pastoral_Care_Data\"
        pth = Application.StartupPath & "\" & "USB_Deployment.Dat"
        If System.IO.File.Exists(pth) = True Then
            check_string = Application.StartupPath
            cnt = Len(check_string)
            ' Scans backwards for the last backslash; a startup path of E:\Apps\Conv yields
            ' E:\Apps\, the folder above the program folder.
            Do Until cnt < 0
                If Mid(check_string, cnt, 1) = "\" Then
                    local_data_drive = Left(check_string, cnt)
                    Exit Do
                End If
                cnt = cnt - 1
            Loop
            USB_Delpoyment_Active = -1
        Else
            local_data_drive = local_PC_Data_Folder_path1
            pth = root_path & "local_data_drive.dat"
            If System.IO.File.Exists(pth) Then
                Dim reader As New System.IO.StreamReader(pth)
                local_data_drive = Trim(reader.ReadLine)
                ' A line shorter than three characters cannot hold a drive root such as C:\, so
                ' the default is used instead.
                If Len(local_data_drive) < 3 Then local_data_drive = local_PC_Data_Folder_path1
                reader.Close()
                reader.Dispose()
            Else
                local_data_drive = local_PC_Data_Folder_path1
            End If
        End If
        Exit Sub
local_drive:
        ' Resume clears the error state before control continues at the fallback assignment.
        Resume use_default_drive
use_default_drive:
1234:   local_data_drive = local_PC_Data_Folder_path1
    End Sub

End Module
