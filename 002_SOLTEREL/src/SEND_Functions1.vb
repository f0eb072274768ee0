' Help and database support for the Windows Forms application. Help_Setup opens topics, the
' contents page or the index of the help file at root_path & Help_file, with Startup_Background as
' the parent window. DB_Central_Control_Family owns the shared OleDb connection adoconnection.
' Open_Database brackets each open between Decrypt_Database and Crypt_Database, which rewrite two
' bytes of the database file. Run_Connection_test probes that connection and rebuilds it when a
' query fails.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports System.ServiceProcess
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Compression
Imports System.Threading
Imports System.IO
Imports TXTextControl.DocumentServer.Pdf
Imports Xceed.Ftp

Module Help_Setup
    ''' <summary>
    ''' Turning on KeyPreview lets the form see key presses before its controls do, so its key
    ''' handler can pass them to LoadHelpKey. An empty Tag is used as the sign that the form has no
    ''' help set up.
    ''' </summary>
    Public Sub LoadHelp(ByVal form_me As System.Windows.Forms.Form)
        form_me.KeyPreview = True
        If form_me.MaximizeBox Then form_me.Icon = MainMenu.Icon
        If Len(form_me.Tag) = 0 Then
            MsgBox("Help is yet to be setup on this Window", vbInformation + vbOKOnly, Pc)
        End If
    End Sub

    Public Sub load_specific_help(ByVal id As String)
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
    End Sub

    ''' <summary>
    ''' An id of "0" means no topic is assigned yet. If Display_Help_ID.Dat exists in
    ''' local_setting_path, the id is shown before the topic opens.
    ''' </summary>
    Public Sub LoadHelpButton(ByVal id As String)
        If CInt(id) = 0 Then
            MsgBox("Help id yet to be installed in this area", vbOKOnly + vbInformation, Pc)
        Else
            If File.Exists(local_setting_path & "Display_Help_ID.Dat") Then
                MsgBox("Help ID =" & id, vbOKOnly + vbInformation, Pc)
            End If
            Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
        End If
    End Sub

    ''' <summary>
    ''' Key code 113 is F2 and opens the developer preview window, but only when Developer_Edition
    ''' equals -1. Key code 112 is F1 and follows the same rules as LoadHelpButton.
    ''' </summary>
    Public Sub LoadHelpKey(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal id As String)
        If e.KeyCode = 113 AndAlso Developer_Edition = -1 Then
            Dim X_help_news As New X_Developer_Preview
            X_help_news.Show()
            Application.DoEvents()

        End If
        If e.KeyCode = 112 Then
            If CInt(id) = 0 Then
                MsgBox("Help id yet to be installed in this area", vbOKOnly + vbInformation, Pc)
            Else
                If File.Exists(local_setting_path & "Display_Help_ID.Dat") Then
                    MsgBox("Help ID =" & id, vbOKOnly + vbInformation, Pc)
                End If


                Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TopicId, id)
            End If
        End If
    End Sub

    Public Sub Load_Help_Contents()
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.TableOfContents, "")
    End Sub

    Public Sub Load_Help_Index()
        Help.ShowHelp(Startup_Background, root_path & Help_file, HelpNavigator.Index, "")
    End Sub
End Module

Module DB_Central_Control_Family

    ''' <summary>
    ''' The test only runs after 20 seconds with no calls, because every early call pushes the
    ''' deadline forward. For example, a call at timer() 100 with connection_timer at 110 sets it to
    ''' 120 and exits without querying.
    ''' </summary>
    Public Sub Run_Connection_test()
        If connection_timer > timer() Then
            connection_timer = timer() + 20
            Exit Sub
        End If
        connection_timer = timer() + 20
        Try
            ' Filling tbl_startup into Dtset_S_test serves only as a probe of the live connection.
            dataAdapterV = New OleDb.OleDbDataAdapter("tbl_startup", adoconnection)
            dataAdapterV.Fill(Dtset_S_test, "QRY_1")
            dataAdapterV.Dispose()
        Catch ex As Exception
            Try
                dataAdapterV.Dispose()
            Catch exx As Exception
            End Try
            ' Setting Reconnection_dont_do_doevents to -1 makes Decrypt_Database and
            ' Crypt_Database skip DoEvents during the reopen. It is reset to 0 afterwards.
            Close_Database_For_Reconnection()
            Reconnection_dont_do_doevents = -1
            Open_Database()
            Reconnection_dont_do_doevents = 0
            Exit Sub
        End Try
    End Sub

    Public Sub Open_Database()
        Try
            ' Setting connection_timer here means Run_Connection_test will not probe a connection
            ' that has just opened.
            connection_timer = timer() + 20
            Db_password = "<database password>"
            adoconnection = New OleDb.OleDbConnection
            'This location is set at the start of the program
            adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Church_Path & Family_DB
            Try
                'Unlock the database file before opening it
                Decrypt_Database()
                ' Crypt_Database runs in a Finally block, so the two bytes are written back even
                ' when Open throws.
                Try
                    adoconnection.Open()
                Finally
                    'Lock the database file again once the open has been attempted
                    Crypt_Database()
                End Try
                ' When Wifi_Active is set, the connection is closed again straight away. A
                ' successful Open has still confirmed the password and path.
                If Wifi_Active = True Then adoconnection.Close()
            Catch ex As Exception
                Dim MSG02 As String
                ' A password failure ends the process with End. Network = 0 picks the standalone
                ' message; any other value picks the message about folder permissions.
                If InStr(UCase(ex.Message), "NOT A VALID PASSWORD") > 0 Then
                    If Network = 0 Then
                        MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                        End
                    Else
                        MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "This problem has occurred on some users systems who do not have FULL permissions to the Pastoral Care network folder on their network, please check you do have FULL permissions set for your Windows login." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                        End
                    End If
                Else
                    ' Any other failure is reported through Error_Control.err and flags
                    ' didnt_start_up instead of ending the program.
                    MSG02 = "Pastoral Care was unable to successfully startup in the Open Database area. This could have occurred because of a unknown change on your computer. It is suggested that you first reboot this computer then try again, if that fails then uninstall then reinstall Pastoral Care. Then download and install the latest update. Uninstalling and reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop. On the installation CD in the Documents folder is a document called Pastoral Care not starting up We suggest you read this document for more information."
                    Error_Control.err("Family DB Startup", ex, MSG02, -1)
                    didnt_start_up = True
                End If
            End Try
        Catch ex As Exception
            Startup_Error_Catch("Open Database", ex)
            didnt_start_up = True
        End Try
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, Dispose and the DoEvents calls still run even if Close fails, for
    ''' example when adoconnection is Nothing.
    ''' </summary>
    Public Sub Close_Database()
        ' Finally, close the database. 
        On Error Resume Next
        adoconnection.Close()
        Application.DoEvents()
        adoconnection.Dispose()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same as Close_Database but without DoEvents, so the reconnection path does not handle
    ''' pending UI messages.
    ''' </summary>
    Public Sub Close_Database_For_Reconnection()
        ' Finally, close the database.  
        On Error Resume Next
        adoconnection.Close()
        adoconnection.Dispose()
    End Sub

    ''' <summary>
    ''' Because ds is passed ByVal, setting it to Nothing clears only the local copy. The caller's
    ''' object is still disposed.
    ''' </summary>
    Public Sub Clean_Data_Set(ByVal ds As System.Data.DataSet)
        ds.Dispose()
        ds = Nothing
    End Sub

    ''' <summary>
    ''' In binary mode, positions 66 and 82 are 1-based byte offsets. If the file cannot be opened,
    ''' On Error Resume Next leaves it unchanged without any error. File number 1 is fixed here,
    ''' while Crypt_Database uses 2.
    ''' </summary>
    Public Sub Decrypt_Database()
        On Error Resume Next
        If Reconnection_dont_do_doevents = 0 Then
            System.Windows.Forms.Application.DoEvents()
        End If
        'Open for binary write.
        FileOpen(1, Church_Path & Family_DB, OpenMode.Binary, OpenAccess.Write)
        Dim the_character As String
        'This character decrypts the Database 
        the_character = Chr(0)
        'We now overwrite the encryption character

        FilePut(1, the_character, 66)

        ' We overwrite the last character to stop it being locked. 
        the_character = Chr(96)

        FilePut(1, the_character, 82)
        ' Close the file.
        FileClose(1)

    End Sub

    ''' <summary>
    ''' This writes different characters at the same two offsets that Decrypt_Database changes.
    ''' Open_Database always calls it after the open attempt.
    ''' </summary>
    Public Sub Crypt_Database()
        On Error Resume Next
        If Reconnection_dont_do_doevents = 0 Then
            System.Windows.Forms.Application.DoEvents()
        End If
        'Open for binary write.
        FileOpen(2, Church_Path & Family_DB, OpenMode.Binary, OpenAccess.Write)
        Dim the_character As String

        'This character encrypts the database

        ' Overwrite the encryption character
        the_character = "M"
        FilePut(2, the_character, 66)
        ' Overwrite the closing character 
        the_character = "'"
        FilePut(2, the_character, 82)
        ' Close the file.
        FileClose(2)

    End Sub

End Module
