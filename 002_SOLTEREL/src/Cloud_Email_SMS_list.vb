''' <summary>
''' Writes email/SMS list files into Drop_Box_Guest_Session_Folder, with names built from
''' Cloud_church_pos, Cloud_File_Id and Cloud_User_ID. Create_New_list and Create_Redo_list each get
''' a path from their setup function, write fixed header values, then write one line per ticked row
''' of the shared Datagridview_Global. Create_Updated_list appends one line per call to a single
''' .LSU file. The grid must be filled and ticked before a list is written. Errors are passed to
''' Cloud_Error_Message and not raised to the caller.
''' </summary>
Module Cloud_Email_SMS_list


    ''' <summary>
    ''' Writes nine header lines in parameter order, Total_count first and list_active last, and
    ''' then the row lines. Anything that reads the file must skip these nine lines before it
    ''' reaches the rows.
    ''' </summary>
    Public Sub Create_New_list(Total_count As Integer, list_Family_Mode As Integer, nm As String, id_found As Integer, typ As Integer, email_list_hidden As Integer, email_list_other_surname As Integer, list_order As String, list_active As String)

        Try

            Dim New_list_file As String = Cloud_New_List_Setup()

            ' Without the append flag, an existing file with the same random name is replaced.
            Dim objwriter As New System.IO.StreamWriter(New_list_file)
            ' The inner Try lets the writer still be closed when a grid value fails to write.
            Try
                objwriter.WriteLine(Total_count)
                objwriter.WriteLine(list_Family_Mode)
                objwriter.WriteLine(nm)
                objwriter.WriteLine(id_found)
                objwriter.WriteLine(typ)
                objwriter.WriteLine(email_list_hidden)
                objwriter.WriteLine(email_list_other_surname)
                objwriter.WriteLine(list_order)
                objwriter.WriteLine(list_active)


                ' Column 0 is the tick; only ticked rows are written.
                For index1 = 0 To Datagridview_Global.Rows.Count - 1
                    ' If a row throws while it is written, the loop stops at the inner Catch, and
                    ' the rows already written stay in the file.
                    If Datagridview_Global.Item(0, index1).Value = True Then
                        ' Family mode 1 takes columns 5 to 7, other modes take 6 to 8, joined by
                        ' "☺".
                        If list_Family_Mode = 1 Then
                            ' For example, cells "Ann", "Lee" and "a@b" give the line
                            ' "Ann☺Lee☺a@b".
                            objwriter.WriteLine(Datagridview_Global.Item(5, index1).Value & "☺" & Datagridview_Global.Item(6, index1).Value & "☺" & Datagridview_Global.Item(7, index1).Value)
                        Else
                            objwriter.WriteLine(Datagridview_Global.Item(6, index1).Value & "☺" & Datagridview_Global.Item(7, index1).Value & "☺" & Datagridview_Global.Item(8, index1).Value)
                        End If
                    End If
                Next
            Catch ex As Exception
                Cloud_Error_Message()
            End Try

            ' Close flushes buffered lines to disk. If the StreamWriter constructor fails, control
            ' goes to the outer Catch and these lines do not run.
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    ''' <summary>
    ''' Appends dat as one line per call to the .LSU file.
    ''' </summary>
    Public Sub Create_Updated_list(dat As String)

        Try
            Dim New_list_file As String = Cloud_Update_List_Setup()
            ' True opens in append mode, so lines from repeated calls build up in the one .LSU
            ' file for each church, file and user.
            Dim objwriter As New System.IO.StreamWriter(New_list_file, True)
            Try
                objwriter.WriteLine(dat)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same layout as Create_New_list but writes seven header lines, with no nm and no
    ''' typ. Its .LRD path is fixed, so each call replaces the previous redo file.
    ''' </summary>
    Public Sub Create_Redo_list(Total_count As Integer, list_Family_Mode As Integer, id_found As Integer, email_list_hidden As Integer, email_list_other_surname As Integer, list_order As String, list_active As String)

        Try

            Dim New_list_file As String = Cloud_Redo_List_Setup()

            Dim objwriter As New System.IO.StreamWriter(New_list_file)
            Try
                objwriter.WriteLine(Total_count)
                objwriter.WriteLine(list_Family_Mode)
                objwriter.WriteLine(id_found)
                objwriter.WriteLine(email_list_hidden)
                objwriter.WriteLine(email_list_other_surname)
                objwriter.WriteLine(list_order)
                objwriter.WriteLine(list_active)


                ' The row format matches Create_New_list, so both file types share the same row
                ' layout.
                For index1 = 0 To Datagridview_Global.Rows.Count - 1
                    If Datagridview_Global.Item(0, index1).Value = True Then
                        If list_Family_Mode = 1 Then
                            objwriter.WriteLine(Datagridview_Global.Item(5, index1).Value & "☺" & Datagridview_Global.Item(6, index1).Value & "☺" & Datagridview_Global.Item(7, index1).Value)
                        Else
                            objwriter.WriteLine(Datagridview_Global.Item(6, index1).Value & "☺" & Datagridview_Global.Item(7, index1).Value & "☺" & Datagridview_Global.Item(8, index1).Value)
                        End If
                    End If
                Next
            Catch ex As Exception
                Cloud_Error_Message()
            End Try

            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_Redo_List_Setup() As String

        ' The folder is joined with no separator, so it must end in one. For example, "F\", 2, 5
        ' and 7 give "F\2_5_7.LRD".
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".LRD")

    End Function

    Public Function Cloud_Update_List_Setup() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".LSU")

    End Function

    ''' <summary>
    ''' Next(1, 199999999) gives 1 to 199999998, so each new list normally gets its own file. A
    ''' repeated number reuses a name, and that file is opened without append.
    ''' </summary>
    Public Function Cloud_New_List_Setup() As String

        Dim random_id As Integer

        random_id = Random_Object.Next(1, 199999999)

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & random_id & ".LSN")

    End Function

End Module
