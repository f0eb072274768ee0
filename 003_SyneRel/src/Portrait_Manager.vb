''' <summary>
''' Hands each pending portrait file to a recorder chosen by its area code, then logs the run. After
''' Update_Common.Update_File_Names, each list is walked by index, pairing a file with the area at
''' the same index. Family codes 24, 30 and 31 go to recorders A, B and C; individual code 25 goes
''' to Record_Individual_Portrait; other codes are skipped. An exception stops all remaining work
''' and is recorded under 1000.
''' </summary>
Module Portrait_Manager

    Public Sub Check_Manage_Portraits(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Update_Common.Update_File_Names()
            Dim file As String
            For zz = 0 To UBound(Startup_Shutdown.Update_Fm_File)
                file = Update_Fm_File(zz)
                Select Case Update_Fm_Area(zz)
                    Case 24
                        Record_Family_Portrait_A(file, 24)

                    Case 30
                        Record_Family_Portrait_B(file, 30)

                    Case 31
                        Record_Family_Portrait_C(file, 31)

                    Case Else
                        'none of the rest of the portraits are currently editable.

                End Select
            Next
            For zz = 0 To UBound(Startup_Shutdown.Update_In_File)
                file = Update_In_File(zz)
                Select Case Update_In_Area(zz)

                    Case 25
                        Record_Individual_Portrait(file, 25)

                End Select
            Next
            Cloud_Portrait_Change_Update()

            Process_Records(Process_postion) = "Portraits Updated - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(1000, ex)
        End Try
    End Sub
End Module
