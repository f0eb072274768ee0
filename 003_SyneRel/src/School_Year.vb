''' <summary>
''' School years sent by a Pastoral Care computer (the .SCH file of its School_Year_Update window):
''' each line is "person id☺school year".
''' </summary>
Module School_Year
    Public Sub Check_School_Year_Setup(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim sr As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            OpenSE("tbl_personal_details")
            Do While sr.Peek <> -1
                Try
                    New_Data = sr.ReadLine().Split("☺")
                    Dim person As Integer = Get_Correct_Person_id(CInt(Val(New_Data(0))))
                    Dim rows() As DataRow = Dtset_S_E.Tables("QRY_1").Select("person_id = " & person)
                    If rows.Length > 0 Then rows(0)("School_year") = CInt(Val(New_Data(1)))
                Catch ex As Exception
                    Error_Record(1170, ex)
                End Try
            Loop
            sr.Close()
            sr.Dispose()
            SaveSE()
            Process_Records(Process_postion) = "School Years Updated - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(1171, ex)
        End Try
    End Sub
End Module
