''' <summary>
''' Saves the map country and state from a two-line file into the setting row of Tbl_google_map,
''' makes sure Cloud_Change.dat exists, and logs the update.
''' </summary>
Module Mapping_Setup
    Public Sub Check_Mapping_Setup(User_Name As String, File_Name As String)
        Dim Mapping_Country As String = "" : Dim Mapping_State = ""
        Try
            Dim objReader As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                Mapping_Country = objReader.ReadLine()
                Mapping_State = objReader.ReadLine()
            Catch ex As Exception
                Error_Record(176, ex)
            End Try

            objReader.Close() : objReader.Dispose()
            Try
                OpenGSE("Tbl_google_map")
                ' With no rows the setting row is created; otherwise only row 0 is overwritten.
                If MaxrowsGSE = -1 Then
                    AddRowGSE() : RowDataGSE("Country", Mapping_Country) : RowDataGSE("State", Mapping_State)
                    UpdateRowGSE() : SaveGSE()
                Else
                    EditGSE("Country", 0, Mapping_Country) : EditGSE("State", 0, Mapping_State) : SaveGSE()
                End If
                ' An existing Cloud_Change.dat is left untouched, so the time it holds stays the
                ' time it was created.
                If Not System.IO.File.Exists(Global_path & "Cloud_Change.dat") Then
                    Dim objwriter As New System.IO.StreamWriter(Global_path & "Cloud_Change.dat")
                    objwriter.WriteLine(Now)
                    objwriter.Close() : objwriter.Dispose()
                End If
                Process_Records(Process_postion) = "Mapping Setup - Updated by " & User_Name : Process_postion += 1
            Catch ex As Exception
                Error_Record(177, ex)

            End Try

        Catch ex As Exception
            Error_Record(178, ex)

        End Try
    End Sub
End Module
