''' <summary>
''' Sets the program-wide edition names, data folder, database password, startup path with a
''' trailing backslash, and the program and global database file names.
''' </summary>
Module Startup_Config


    Public Sub Set_Startup_Values()

        Pc = "Pastoral Care 14"

        local_PC_Data_Folder = "Pastoral_Care_14_Data"

        Current_Edition = "Pastoral Care 14"

        Db_password = "DB_PASSWORD_PLACEHOLDER"

        root_path = Application.StartupPath & "\"


        PC_program_to_run = "SOLTEREL.exe"

        Global_DB = "SOLTEREL_Global.Pas"

    End Sub
End Module
