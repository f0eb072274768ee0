' Removes the people listed in an unpacked update file, one id per line, from the local data. Each
' id is mapped to a local person id, and then three independent steps run. The person's loans are
' deleted after each loaned asset's status is set to 1, the portrait and notebook files named
' after the id are deleted, and the person's Tbl_People row is deleted. Each step has its own
' handler and error code, so a failure in one step stops neither the others nor the next id.
Imports System.IO

Module Remove_Person
    Public Sub Check_Remove_Person(User_Name As String, File_Name As String)
        Try
            Dim Run_out As Integer
            Dim asset_id As Integer
            Dim filename As String
            Using MyStream As New StreamReader(Update_Unpack_Folder & File_Name)
            Do While (MyStream.Peek() <> -1)
                Run_out = B_Control_Centre_New_Id.Get_Correct_Person_id(Val(MyStream.ReadLine))
                ' Delete loan records and reset loan flag
                Try
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_library_loan] WHERE [person_id] =" & Run_out & ";")
                    If MaxRowSE > -1 Then
                        For j = 0 To MaxRowSE
                            asset_id = DB_Family_Edit_Single.ViewSE("asset_id", j)
                            ' Uses the second editor, so the loan query held in
                            ' DB_Family_Edit_Single is left untouched until all its rows are
                            ' deleted after the loop.
                            DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & asset_id & ";")
                            DB_Family_Edit_Single2.EditSE2("status", 0, 1)
                            DB_Family_Edit_Single2.SaveSE2()
                        Next
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Catch ex As Exception
                    X_Common_Modulevb.Error_Record(561, ex)
                End Try
                ' Delete possible portrait and notebook
                Try
                    ' Both files are named by the mapped id. For example, id 57 gives 57.jpg under
                    ' Portrait_Path and 57.fll under Note_Book_Path.
                    filename = Portrait_Path & Run_out & ".jpg"
                    If File.Exists(filename) Then
                        File.Delete(filename)
                    End If
                    filename = Note_Book_Path & Run_out & ".fll"
                    If File.Exists(filename) Then
                        File.Delete(filename)
                    End If
                Catch ex As Exception
                    X_Common_Modulevb.Error_Record(558, ex)
                End Try
                ' Delete person record
                Try
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_People] WHERE [person_id]= " & Run_out & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteRowSE(0)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Catch ex As Exception
                    X_Common_Modulevb.Error_Record(559, ex)
                End Try
            Loop
            DB_Family_Edit_Single.SaveSE()
            MyStream.Close()
            MyStream.Dispose()
            End Using
            Process_Records(Process_postion) = "People Deleted from Family files - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            X_Common_Modulevb.Error_Record(560, ex)
        End Try
    End Sub
End Module
