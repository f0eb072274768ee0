''' <summary>
''' Reads an unpacked update file line by line, splits each line into the shared New_Data array and
''' routes it to a roster handler based on its first field. Handlers get only the function code, so
''' they take the row's other fields from New_Data. When the file is done, a status message is
''' appended to Process_Records.
''' </summary>
Module A_Roster_Control
    Public Sub Manage_Roster_Records(User_Name As String, File_Name As String)
        Try
            Dim Roster_Function As Integer
            Dim objReader As System.IO.StreamReader
            objReader = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While objReader.Peek() <> -1
                Try
                    New_Data = objReader.ReadLine().Split(ChrW(9786))
                    ' Val reads the leading number and the result is converted to Integer. So
                    ' "12.6" becomes 13 and goes to the duty handler, while text with no leading
                    ' number gives 0, matches no case and is ignored.
                    Roster_Function = Val(New_Data(0))
                    Select Case Roster_Function
                        Case 1 To 12
                            Check_Update_Roster_People_Update(User_Name, File_Name, Roster_Function)
                        Case 13 To 20
                            Check_Update_Roster_Duty_Update(User_Name, File_Name, Roster_Function)
                        Case 21 To 25
                            Check_Update_Roster_Date_Update(User_Name, File_Name, Roster_Function)
                        Case 26 To 27
                            Check_Update_Roster_Rules_Update(User_Name, File_Name, Roster_Function)
                        Case 28 To 35
                            Check_Update_Roster_Teams_Update(User_Name, File_Name, Roster_Function)
                        Case 36 To 40
                            Check_Update_Roster_Absencess_Update(User_Name, File_Name, Roster_Function)
                        Case 41 To 42
                            Check_Update_Roster_Associations_Update(User_Name, File_Name, Roster_Function)
                        Case 43 To 44
                            Check_Update_Roster_Copy_Duties_Update(User_Name, File_Name, Roster_Function)
                        Case 45 To 52
                            Check_Update_Roster_Setup_Update(User_Name, File_Name, Roster_Function)
                        Case 53 To 64
                            Check_Update_Roster_PreFlight_Update(User_Name, File_Name, Roster_Function)
                        Case 65
                            Update_Comments(User_Name, File_Name)
                    End Select
                Catch ex As Exception
                    ' Caught per line so one failing row does not stop the rest of the file.
                    Error_Record(271, ex)
                End Try
            Loop
            objReader.Close()
            objReader.Dispose()
            ' Reached only if no outer error occurred; the position then moves to the next slot.
            Process_Records(Process_postion) = "Roster Records Updated - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(272, ex)
        End Try
    End Sub
End Module
