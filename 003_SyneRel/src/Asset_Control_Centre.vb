''' <summary>
''' Applies asset updates from an unpacked update file and maps stock dates to their row IDs. The
''' routine reads the file line by line, splits each line on a single delimiter character and passes
''' the whole field array to the handler chosen by the numeric code in the first field.
''' Get_Asset_Date_ID looks a date up in the stock date table and adds a row for it when none
''' exists.
''' </summary>
Module Asset_Control_Centre


    'Update Person Details
    Public Sub Asset_Control_Centre_Routine(ByVal User_Name As String, ByVal File_Name As String)

        Dim Index_Id As Integer

        Try

            ' Open File
            Using objReader As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)

            ' Peek returns -1 only at the end of the stream, so every line, including the last
            ' one, is read.
            Do While objReader.Peek() <> -1
                ' New Data
                New_Data = objReader.ReadLine().Split("☺"c)

                ' Identify index
                Index_Id = CInt(Val(New_Data(0)))

                ' Each line has its own Try, so a failing handler records error 1149 and the loop
                ' goes on to the next line.
                Try

                    ' Val reads the leading number of the first field, so a blank or non-numeric
                    ' code becomes 0. Like 7 or any code above 10, it matches no case and the line
                    ' is skipped.
                    Select Case Index_Id

                        Case 1

                            Add_Asset_New(New_Data)

                        Case 2

                            Edit_Asset(New_Data)

                        Case 3

                            Delete_Asset(New_Data)

                        Case 4

                            Update_Asset_Bulk_Items(New_Data)

                        Case 5

                            Update_Asset_compliance(New_Data)

                        Case 6

                            Update_Asset_Depreciate(New_Data)

                        Case 8 ' Stock Date

                            Update_Asset_Stock_Date_Edit(New_Data)

                        Case 9 ' Stock Date

                            Update_Asset_Stock_Date_Delete(New_Data)

                        Case 10 ' Asset Items

                            Update_Asset_Stock_Take(New_Data)

                    End Select

                Catch ex As Exception
                    Error_Record(1149, ex)
                End Try

            Loop

            objReader.Close()
            End Using

            ' The message goes into the shared Process_postion slot, and the position then
            ' advances so later steps append after it. This is reached only when the outer Try
            ' does not fail.
            Process_Records(Process_postion) = "Asset Records Updated - Updated by " & User_Name
            Process_postion += 1

        Catch ex As Exception
            Error_Record(1120, ex)
        End Try


    End Sub


    '
    ' Get Unique ID
    ' 
    Public Function Get_Asset_Date_ID(Date_In As Date) As Integer

        ' The date is written month first with the invariant culture, so the #...# literal in the
        ' query reads the same on any locale. For 5 March the string starts 03/05.
        Dim Date_String As String = Date_In.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

        ' Create ID if it does not exist
        OpenSE("SELECT * FROM [tbl_asset_Stock_Date] WHERE [stock_date] = #" & Date_String & "#;")

        Dim Date_Index As Integer
        ' MaxRowSE is the last row index, so any value above -1 means the date already has an ID,
        ' which is taken from the first row.
        If MaxRowSE > -1 Then
            Date_Index = ViewSE("stock_date_Id", 0)
        Else
            ' A row is added only when get_unique_id with argument 85 returns -1, and Date_Index
            ' is stored as its ID.
            If get_unique_id(Date_Index, 85) = -1 Then
                AddRowSE()
                RowDataSE("stock_date_Id", Date_Index)
                RowDataSE("Stock_date", Date_In)
                UpdateRowSE()
                ' A failed save returns 0, as no ID was stored.
                Try
                    SaveSE()
                Catch ex As Exception
                    Date_Index = 0
                End Try
            End If
        End If

        Return Date_Index

    End Function


End Module
