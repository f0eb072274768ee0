''' <summary>
''' Stores group data as files in Drop_Box_Guest_Session_Folder, using the same church, file and
''' user name pattern. Each group's details go to a .GDT file of its own, named by group id, and
''' each save overwrites it. History records are appended as "☺"-joined lines to one shared .GHS
''' file. Any write error is passed to Cloud_Error_Message.
''' </summary>
Module Cloud_In_Groups_Details


    ''' <summary>
    ''' Writes twelve lines in parameter order, with Group_id last, so a reader must take them in
    ''' that same order.
    ''' </summary>
    Public Sub Create_Cloud_Group_Details_Record_Update(G_Leader As String, G_Assistant As String, G_Host As String, G_Phone1 As String, G_Phone2 As String, G_Phone3 As String, G_Address As String, G_day_date As String, G_start As String, G_Frequency As String, G_data As String, Group_id As Integer)

        Try

            Dim Groups_file As String = Cloud_File_Group_Details_Update(Group_id)

            'save 
            Dim objwriter As New System.IO.StreamWriter(Groups_file)

            objwriter.WriteLine(G_Leader)
            objwriter.WriteLine(G_Assistant)
            objwriter.WriteLine(G_Host)
            objwriter.WriteLine(G_Phone1)
            objwriter.WriteLine(G_Phone2)
            objwriter.WriteLine(G_Phone3)
            objwriter.WriteLine(G_Address)
            objwriter.WriteLine(G_day_date)
            objwriter.WriteLine(G_start)
            objwriter.WriteLine(G_Frequency)
            objwriter.WriteLine(G_data)

            objwriter.WriteLine(Group_id)

            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    ''' <summary>
    ''' Empty years stay empty but keep their "☺" slots. For example, person 12, column 3 with both
    ''' years empty gives "12☺3☺☺".
    ''' </summary>
    Public Sub Create_Cloud_Group_History_Record_Update(person_id As Integer, columindex As Integer, yr1 As String, yr2 As String)

        ' CDate throws on text that is not a date. This runs outside the Try, so that error
        ' reaches the caller.
        If Len(yr1) > 0 Then
            ' The date text is parsed and then reformatted by Convert_Date_For_Cloud before it is
            ' joined into the record.
            yr1 = Convert_Date_For_Cloud(CDate(yr1))
        End If

        If Len(yr2) > 0 Then
            yr2 = Convert_Date_For_Cloud(CDate(yr2))
        End If

        Dim Header_record As String = person_id & "☺" & columindex & "☺" & yr1 & "☺" & yr2

        Try
            Dim NewRecord_setup_file As String = Cloud_File_Group_History_Update()
            ' True means append, so each call adds one line to the shared .GHS file.
            Dim objwriter As New System.IO.StreamWriter(NewRecord_setup_file, True)

            objwriter.WriteLine(Header_record)

            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    Public Function Cloud_File_Group_History_Update() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".GHS")

    End Function


    Public Function Cloud_File_Group_Details_Update(id As Integer) As String

        ' The group id goes before the extension. For example, "F\", 2, 5, 7 and id 4 give
        ' "F\2_5_7_4.GDT".
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & id & ".GDT")

    End Function


    ''' <summary>
    ''' Builds the .GCH path using the shared naming pattern.
    ''' </summary>
    Public Function Cloud_File_Group_Change_Update() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".GCH")

    End Function



End Module
