''' <summary>
''' Fills shared module fields at startup with the product title, the local data folder name, the
''' help file name, the database password and the MailBee license key, and sends any failure to err
''' with a context label.
''' </summary>
Module Startup_Config
    Public Sub Set_Startup_Values()
        Try

            Pc = "Pastoral Care 14"
            local_PC_Data_Folder = "Pastoral_Care_14_Data"
            Help_file = "SOLTEREL.chm"

            Db_password = "DB_PASSWORD_PLACEHOLDER"


        Catch ex As Exception
            err("Startup Values", ex, "", 0)
        End Try
    End Sub

    Public Sub Register_License()
        Try

            Mailbee_license = "MAILBEE_LICENSE_KEY_PLACEHOLDER"


        Catch ex As Exception
            err("Register Component License", ex, "", 0)
        End Try
    End Sub
End Module
