Imports System.IO


''' <summary>
''' Leaves update notices in the drop folder for every registered user of one database, after
''' removing that database's old notices.
''' </summary>
Module C_Control_Edition_Update_
    Public Sub Update_Edition_Information(ByVal Db_Number As Integer)
        ' delete all the update files in the drop box for this data base. 

        Dim di As New IO.DirectoryInfo(Drop_Box_folder)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.UDQ")
        Dim fi As IO.FileInfo

        For Each fi In aryFi
            ' Only the first character of the name is compared, so this match works for database
            ' numbers 0 to 9.
            If Val(Microsoft.VisualBasic.Left(fi.Name, 1)) = Db_Number Then
                ' Drop_Box_folder is joined to the name directly, so it must end with a path
                ' separator.
                System.IO.File.Delete(Drop_Box_folder & fi.Name)
            End If
        Next

        Dim A As New System.Random
        Dim Random_Code As Integer = A.Next(1, 100000)
        Dim FH1 As System.IO.StreamWriter
        ' block new tables for on going updates in posision 0 any update to a block will have   1 changing # with each change
        For I = 0 To UBound(Registered_Users_ID)

            ' One notice per registered user. The name starts with the database number and "_",
            ' which is the prefix the deletion above matches on.
            FH1 = New System.IO.StreamWriter(Drop_Box_folder & Db_Number & "_" & Registered_Users_ID(I) & Random_Code & ".UDQ")
            FH1.WriteLine(Now())
            FH1.Close()
            FH1.Dispose()

        Next
    End Sub

    Public Sub Reset_User_Update_Id()
        ' the idea of this program is to reset Data_Base_Initail for updates. 
        ' When a device checks in with the Date_base_initail=10 then they need to do a complete update of the server. 
        ' as each device checks into the server it get the edition of the version it has and will be present with updates since that update time. 
        ' This is to keep the database backup down to speed up look ups an keep errors down. 

        ' This inic will reset the record of Data_Base_Initail to zero

        ' All tables that have always been one record will have the noise to make them change. we the clean them up when needed.
        ' Works New_Update will set all of the records that need to be updateded to zero and it is capped bye a 10 for good bye. good bye is always equal to zero.

        ' If the database is open then close it. 
        If Current_opened_DB > 0 Then
            Close_Database()
        End If

        ' Databases sit in folders Church1 to Church7 under Data_Folder, and a folder without the
        ' family database file is skipped.
        For X = 1 To 7

            DB_name_path = Data_Folder & "Church" & X & "\" & Family_DB
            DB_Folder = Data_Folder & "Church" & X & "\"
            If File.Exists(DB_name_path) = True Then
                Dim Charge As Integer = 0
                Open_Database(Charge)
                OpenSE("Tbl_Cloud_Update")
                ' MaxRowSE is the last row index, so an empty table (-1) runs the loop zero times.
                Charge = MaxRowSE
                For Rnum = 0 To Charge
                    EditSE("Update_ID", Rnum, 0)
                Next

                SaveSE()
            End If

        Next

        If Current_opened_DB > 0 Then
            Close_Database()
            Application.DoEvents()
        End If
    End Sub

    Public Sub Refresh_DB_To_Get_Ready_For_Data()
        Try
            ' this insures any updated have been compleated
            Dim timer1 As Integer
            ' Assigning to an Integer rounds the Timer seconds, so the pause is roughly half a
            ' second to one and a half. For example, 100.4 + 1 rounds to 101, and the loop ends
            ' once Timer passes 101.
            timer1 = timer() + 1
            Do Until timer1 < timer() Or timer() < timer1 - 1
                Application.DoEvents()
            Loop

            Static A2 As New System.Random
            Dim Read_Id As Integer
            ' A fresh random value marks this save, so the read-back below can tell it from older
            ' data.
            Dim Random_Code As Integer = A2.Next(1, 100000)

            OpenSE("Tbl_Cloud_Test")
            If MaxRowSE > -1 Then DeleteAllRowsSE()
            AddRowSE()
            For X = 1 To 100
                RowDataSE("Cloud_id", Random_Code)
            Next

            UpdateRowSE()
            SaveSE()

            ' The loop keeps pumping messages and re-reading row 0 until the saved value is seen, or
            ' for about ten seconds at most; the second clock test ends it if the clock passes midnight.
            timer1 = timer() + 10
            Do Until Read_Id = Random_Code Or timer1 < timer() Or timer() < timer1 - 10
                Application.DoEvents()
                OpenSE("Tbl_Cloud_Test")
                If MaxRowSE > -1 Then Read_Id = ViewSE("Cloud_id", 0)
            Loop
        Catch ex As Exception
            Error_Record(500, ex)
        End Try
    End Sub
End Module
