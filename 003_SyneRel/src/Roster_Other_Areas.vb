' Reads an unpacked update file whose first line holds a roster project key and whose remaining
' lines hold memo text, then stores that text as the memo for one roster date. Find_Date runs
' first, and Get_Roster_Date_ID then reads the shared DB_SQL_Date and DB_Save_Date values to find
' or create that date's row. The memo table is keyed by the returned date_id. Each successful
' update adds a line to Process_Records.
Imports System.IO

Module Roster_Other_Areas
    Sub Check_Roster_Change_Note_Update(User_Name As String, File_Name As String)
        Try
            Dim Roster_Date_ID As Integer
            Find_Date(File_Name)
            Dim sr As New StreamReader(Update_Unpack_Folder & File_Name)
            Dim First_Start As Integer =0
            Dim Add_Return As Integer =0
            Dim Roster_Load As String= "" 
            Dim Primary_Key As Integer
            Do While sr.Peek() <> -1
                If First_Start = 0 Then
                    First_Start = -1
                    ' Only the first line is the key; Val gives 0 if it is not numeric.
                    Primary_Key = Val(sr.ReadLine)
                Else
                    ' Carriage_R goes between lines but not after the last one, so lines "A" and
                    ' "B" become "A", Carriage_R, "B".
                    If Add_Return = 1 Then Roster_Load = Roster_Load & Carriage_R
                    Roster_Load = Roster_Load & sr.ReadLine
                    Add_Return = 1
                End If
            Loop
            sr.Close()
            sr.Dispose()
            Roster_Date_ID = Get_Roster_Date_ID(Get_Correct_Roster_Project_id(Primary_Key), DB_SQL_Date, DB_Save_Date)
            OpenSE("SELECT * FROM [tbl_roster_memo] WHERE [date_id] = " & Roster_Date_ID & " ;")
            AddRowSE()
            If MaxRowSE > -1 Then DeleteAllRowsSE()
            RowDataSE("date_id", Roster_Date_ID)
            RowDataSE("Notes", Roster_Load)
            UpdateRowSE()
            SaveSE()
            Process_Records(Process_postion) = "Roster Notes Updated for " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ERR_Obj As Exception
            Error_Record(305, ERR_Obj)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Date_id for a date and project, inserting a new Tbl_roster_date row when none
    ''' matches.
    ''' </summary>
    Function Get_Roster_Date_ID(prj As Integer, DB_SQL_Date As String, DB_Save_Date As String) As Integer
        ' The query uses DB_SQL_Date inside '#' date delimiters, while a new row stores
        ' DB_Save_Date.
        OpenSE("SELECT * FROM [Tbl_roster_date] WHERE [Date1] = #" & DB_SQL_Date & "# AND [Roster_Project_Id]=" & prj & ";")

        If MaxRowSE > -1 Then
            ' When several rows match, the first row's id is used.
            Get_Roster_Date_ID = ViewSE("Date_id", 0)
        Else
            Dim New_ID As Integer
            ' Only a result of -1 from get_unique_id leads to the insert under the reserved id.
            If get_unique_id(New_ID, 25) = -1 Then
                AddRowSE()
                RowDataSE("Date_id", New_ID)
                RowDataSE("Date1", DB_Save_Date)
                RowDataSE("Roster_project_id", prj)
                UpdateRowSE()
                SaveSE()
            End If
            Return New_ID

        End If
    End Function
End Module
