''' <summary>
''' Adds registry setup entries named in an update file when a table does not already hold them,
''' then links the local id to the incoming id. Each ☺-separated line gives the table (field 1), its
''' id column (2), its name column (3), a key for get_unique_id (4), the name (5) and the incoming
''' id (6). Field 0 chooses which record-type link is updated.
''' </summary>
Module New_Item
    Public Sub Check_Registry_new_Item(User_Name As String, File_Name As String)
        Try
            Dim MyFile As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Dim Found As Boolean
            Dim id As Integer
            ' This Try wraps the whole loop, so an error on any line stops all remaining lines;
            ' the file is still closed afterwards.
            Try
                Do While MyFile.Peek <> -1
                    New_Data = MyFile.ReadLine.Split("☺")
                    ' Doubling every ] keeps the table name inside its bracket quotes.
                    OpenSE("SELECT * FROM [" & New_Data(1).Replace("]", "]]") & "];")
                    Found = False
                    For RT = 0 To MaxRowSE
                        ' The match ignores case and the loop does not stop at the first hit, so
                        ' if names repeat, the id of the last matching row is used.
                        If UCase(New_Data(5)) = UCase(ViewSE(New_Data(3), RT)) Then
                            id = ViewSE(New_Data(2), RT)
                            Found = True
                        End If
                    Next RT
                    If Found = False Then
                        Dim New_ID As Integer
                        If get_unique_id(New_ID, Val(New_Data(4))) = -1 Then
                            AddRowSE()
                            RowDataSE(New_Data(3), New_Data(5))
                            RowDataSE(New_Data(2), New_ID)
                            ' Position is MaxRowSE + 2 as read at this point; for example, 5 when
                            ' MaxRowSE is 3.
                            RowDataSE("position1", MaxRowSE + 2)
                            UpdateRowSE()
                            SaveSE()
                            id = New_ID
                        Else
                            ' If no id could be allocated, the line is skipped and no link is
                            ' made.
                            Continue Do
                        End If
                    End If
                    ' Field 0 values 1 to 6 select the link for that kind of entry. Other values
                    ' leave a newly added row unlinked.
                    Select Case Val(New_Data(0))
                        Case Is = 1
                            Update_Commitment_List_Record_two_id(id, Val(New_Data(6)))
                        Case Is = 2
                            Update_Sponsor_Record_two_id(id, Val(New_Data(6)))
                        Case Is = 3
                            Update_Location_Record_two_id(id, Val(New_Data(6)))
                        Case Is = 4
                            Update_Officiating_Record_two_id(id, Val(New_Data(6)))
                        Case Is = 5
                            Update_Director_Record_two_id(id, Val(New_Data(6)))
                        Case Is = 6
                            Update_Interment_Record_two_id(id, Val(New_Data(6)))
                    End Select
                Loop
            Catch ex As Exception
                Error_Record(238, ex)
            End Try
            MyFile.Close()
            MyFile.Dispose()
            Process_Records(Process_postion) = "Registry New Items Added to Setup Area - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(239, ex)
        End Try
    End Sub

End Module
