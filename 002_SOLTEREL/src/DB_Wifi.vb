''' <summary>
''' Opens and closes the family and global database connections. Each open routine returns at once
''' when the connection's state text is "Open". Otherwise it calls the matching decrypt routine,
''' opens the connection and then calls the crypt routine, looping to retry after an error. The
''' close routines ignore any error from Close.
''' </summary>
Module DB_Wifi
    '######################################################################################################################################################################
    Sub Open_Family_Database()
        While 1 = 1
            On Error GoTo SubError
            If adoconnection.State.ToString = "Open" Then
                Exit Sub
            End If
            ' The connection string is rebuilt on every attempt from Db_password, Church_Path and
            ' Family_DB.
            adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database " _
                                             & "Password=" & Db_password & ";Data Source=" & Church_Path & Family_DB
            Decrypt_Database()
            adoconnection.Open()
            Crypt_Database()
            Call CursorFree()
            Exit Sub
SubError:
            ' t has no initializer, so it keeps its value across loop passes: the first error
            ' takes the t = 0 branch and sets it to 1, and later errors take the Else branch.
            Dim t As Int32
            If t = 0 Then

                t = 1
                ' Errors from this decrypt call are ignored; the handler is set again at the top
                ' of the next pass.
                On Error Resume Next
                Decrypt_Database()
            Else
                Decrypt_Database()
            End If

        End While
    End Sub
    Sub Close_Family_Database()
        On Error Resume Next

        adoconnection.Close()

    End Sub
    '######################################################################################################################################################################
    Sub Open_Global_DataBase()
        While 1 = 1
            On Error GoTo Global_err
            If Global_adoconnection.State.ToString = "Open" Then
                Exit Sub
            End If
            ' No connection string is set here, so Global_adoconnection opens with whatever string
            ' it already holds.
            Decrypt_Global_Database()

            Global_adoconnection.Open()
            Crypt_Global_Database()
            Exit Sub
Global_err:
            Dim t As Int32
            If t = 0 Then

                t = 1
                On Error Resume Next
                Decrypt_Global_Database()
            Else

                ' After the first failure, when Wifi_Active is set, Wifi_Message is shown modally
                ' and the open is retried; otherwise the user is told, and End stops the whole
                ' program.
                If Wifi_Active = True Then

                    Wifi_Message.ShowDialog()
                Else
                    MsgBox("Pastoral Care has encountered a problem opening the global database and is now going to shut down. Try rebooting your computer then starting Pastoral Care again.", vbInformation, Pc)

                    End
                End If
                Decrypt_Global_Database()
            End If
        End While
    End Sub
    Sub Close_Global_Data_Base()
        ' Any error from Close is ignored, so this can be called whether or not the connection is
        ' open.
        On Error Resume Next

        Global_adoconnection.Close()
    End Sub
    '######################################################################################################################################################################
    '######################################################################################################################################################################
End Module
