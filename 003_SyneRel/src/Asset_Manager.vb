''' <summary>
''' Applies incoming asset changes to the local database: new setup items, stock counts and dates,
''' alert thresholds, bulk field edits, values, images, compliance dates, and asset adds, edits and
''' deletes. Some methods read a delimited file from Update_Unpack_Folder, and others take one
''' pre-split record whose element 0 is not read. Each method opens a query or table through
''' DB_Family_Edit_Single (or the second editor for compliance rows), changes row 0 or adds rows,
''' and then calls SaveSE. Incoming ids go through the Get_..._Setup_id functions before they are
''' stored, and new ids are paired through the Update_..._two_id functions. File-driven methods
''' append a line to Process_Records at Process_postion. Failures go to Error_Record with a
''' per-method code.
''' </summary>
Module Asset_Manager
    ''' <summary>
    ''' Scratch date shared by Update_Asset_Stock_Date_Edit, Add_Asset_New and Edit_Asset. Each of
    ''' them assigns it in the same branch where it is read, so no value carries over between calls.
    ''' </summary>
    Dim Add_date As Date

    ''' <summary>
    ''' Reads one setup item per line. Field 0 picks the list (1 category, 2 status, 3 location),
    ''' field 1 is passed on to the matching two_id function, and field 2 is the item text.
    ''' </summary>
    Public Sub Update_Asset_New_Setup_Item(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim Setup_Table As String = ""
            Dim Setup_Field As String = ""
            Dim Record_Type As String = ""
            Dim New_Item As String = ""
            Dim Unique_ID As Integer
            Dim New_Check As Integer
            Dim Unique_Code As Integer
            Dim developer As Integer
            Using SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While SR.Peek <> -1
                ' New_Data is not declared here, so each line overwrites a shared array.
                New_Data = SR.ReadLine.Split("☺"c)
                Unique_ID = CInt(New_Data(0))
                developer = CInt(New_Data(1))
                New_Item = New_Data(2)
                ' When field 0 is not 1, 2 or 3, the four setup values keep those of the previous
                ' line, or the empty defaults on the first line.
                Select Case Unique_ID
                    Case 1
                        Setup_Table = "Qry_Asset_Category_list"
                        Setup_Field = "Category_id"
                        Record_Type = "Category"
                        Unique_Code = 81
                    Case 2
                        Setup_Table = "Qry_Asset_Status_list"
                        Setup_Field = "Status_id"
                        Record_Type = "Status"
                        Unique_Code = 82
                    Case 3
                        Setup_Table = "Qry_Asset_Location_List"
                        Setup_Field = "Location_id"
                        Record_Type = "Location"
                        Unique_Code = 83
                End Select
                DB_Family_Edit_Single.OpenSE(Setup_Table)
                ' Duplicate check, case-insensitive, against every existing row of the Record_Type
                ' column. A match jumps to label 100 and skips the add, the pairing and the log
                ' entry.
                For Row_Index As Integer = 0 To MaxRowSE
                    If UCase(New_Item) = UCase(DB_Family_Edit_Single.ViewSE(Record_Type, Row_Index)) Then GoTo 100
                Next
                ' A row is added only when get_unique_id returns -1. Otherwise the line is skipped
                ' without the pairing or the log entry below.
                If get_unique_id(New_Check, Unique_Code) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE(Record_Type, New_Item)
                    DB_Family_Edit_Single.RowDataSE(Setup_Field, CInt(New_Check))
                    ' The new row's position comes from MaxRowSE as read after AddRowSE. For
                    ' example, MaxRowSE at 2 stores 4.
                    DB_Family_Edit_Single.RowDataSE("position1", CInt(MaxRowSE + 2))
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        ' A failed save is recorded, but the pairing and log entry below still
                        ' run.
                        Error_Record(1059, ex)
                    End Try
                Else
                    GoTo 100
                End If
                ' Pairs the new local id from New_Check with the incoming developer value, then
                ' appends a log line and advances the cursor.
                Select Case Unique_ID
                    Case 1
                        Update_Asset_Category_two_id(CInt(New_Check), developer)
                        Process_Records(Process_postion) = "Asset Setup - New Category Added - Updated by " & User_Name
                        Process_postion = Process_postion + 1
                    Case 2
                        Update_Asset_Status_two_id(CInt(New_Check), developer)
                        Process_Records(Process_postion) = "Asset Setup - New Status Added - Updated by " & User_Name
                        Process_postion = Process_postion + 1
                    Case 3
                        Update_Asset_Location_two_id(CInt(New_Check), developer)
                        Process_Records(Process_postion) = "Asset Setup - New Location Added - Updated by " & User_Name
                        Process_postion = Process_postion + 1
                End Select
100:
            Loop
            SR.Close()
            SR.Dispose()
            End Using
        Catch ex As Exception
            Error_Record(1058, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears one asset's count for one stock date. Field 1 is the asset id, field 2 the
    ''' date, which Get_Asset_Date_ID turns into a date id, and field 3 the count. Non-numeric
    ''' fields make CInt throw, which goes to Error_Record(1055).
    ''' </summary>
    Public Sub Update_Asset_Stock_Take(ByVal New_Data() As String)
        Try
            Dim Asset_id As Integer = CInt(New_Data(1))
            Dim Record_Date As Date = Go_Fix_Date(New_Data(2))
            Dim New_Stock_Date_id As Integer = Get_Asset_Date_ID(CDate(Record_Date))
            Dim Stock_Record As Integer = CInt(New_Data(3))
            ' A count of zero removes every row for this date and asset instead of storing 0.
            If Stock_Record = 0 Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Asset_Stock] WHERE [stock_Date_id]=" & New_Stock_Date_id & " AND [Asset_ID]=" & Asset_id & ";")
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    ' Save errors in both branches are swallowed without a record.
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            Else
                ' Any nonzero value replaces the existing row for this date and asset, or is added
                ' as a new row when there is none.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Asset_Stock] WHERE [stock_Date_id]=" & New_Stock_Date_id & " AND [Asset_ID]=" & Asset_id & ";")
                If MaxRowSE > -1 Then
                    ' Only row 0 is changed, so this relies on a single row per date and asset.
                    DB_Family_Edit_Single.EditSE("stock_record", 0, Stock_Record)
                Else
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("stock_Date_id", New_Stock_Date_id)
                    DB_Family_Edit_Single.RowDataSE("Asset_id", Asset_id)
                    DB_Family_Edit_Single.RowDataSE("stock_record", Stock_Record)
                    DB_Family_Edit_Single.UpdateRowSE()
                End If
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            Error_Record(1055, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves a stock date. Field 1 is the current date, used to find its id, and field 2 is the
    ''' replacement date. An empty field 2 leaves the table unchanged.
    ''' </summary>
    Public Sub Update_Asset_Stock_Date_Edit(ByVal New_Data() As String)
        Try
            Dim Old_Stock_Date_id As Integer = Get_Asset_Date_ID(CDate(Go_Fix_Date(New_Data(1))))
            If Len(New_Data(2)) > 0 Then
                Add_date = Go_Fix_Date(New_Data(2))
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Asset_Stock_Date] WHERE [stock_date_id] = " & Old_Stock_Date_id & " ;")
            ' Both conditions are needed: a missing date row or an empty new date means no edit
            ' and no save.
            If MaxRowSE > -1 AndAlso Len(New_Data(2)) > 0 Then
                DB_Family_Edit_Single.EditSE("Stock_Date", 0, Add_date)
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(1053, ex)
                End Try
            End If
        Catch ex As Exception
            Error_Record(1121, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the stock date row whose id matches the date in field 1. Only row 0 is deleted.
    ''' </summary>
    Public Sub Update_Asset_Stock_Date_Delete(ByVal New_Data() As String)
        Try
            Dim Old_Stock_Date_id As Integer = Get_Asset_Date_ID(CDate(Go_Fix_Date(New_Data(1))))
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Asset_Stock_Date] WHERE [stock_date_id]=" & Old_Stock_Date_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteRowSE(0)
            End If
            Try
                ' Save runs even when no row matched, with nothing pending.
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(1055, ex)
            End Try
        Catch ex As Exception
            Error_Record(1122, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole alert table with the file's contents. Each line holds an incoming
    ''' category id and a number of days.
    ''' </summary>
    Public Sub Update_Asset_Alerts(ByVal User_Name As String, ByVal File_Name As String)
        Try
            DB_Family_Edit_Single.OpenSE("Tbl_Alerts_Asset")
            DB_Family_View_Single.OpenSV("Qry_Asset_Category_list")
            ' Existing alerts are cleared before any line is read, so categories absent from the
            ' file lose their alerts.
            DB_Family_Edit_Single.DeleteAllRowsSE()
            Dim Category_id As Integer
            Dim Days As Integer
            Using SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While SR.Peek <> -1
                New_Data = SR.ReadLine.Split("☺"c)
                ' An empty line is a guest's emptied alert list: it adds no row.
                If UBound(New_Data) < 1 Then Continue Do
                ' Val turns non-numeric text into 0, so bad fields give 0 rather than throwing.
                Category_id = Get_Asset_Category_Setup_id(CInt(Val(New_Data(0))))
                Days = CInt(Val(New_Data(1)))

                ' A row is added only when the mapped id is positive and DB_Common.LRow finds at
                ' least one row with that Category_id. Otherwise the line is dropped without a log
                ' entry.
                If Category_id > 0 Then
                    If DB_Common.LRow("Category_id=" & Category_id).length > 0 Then
                        DB_Family_Edit_Single.AddRowSE()
                        DB_Family_Edit_Single.RowDataSE("Category_id", Category_id)
                        DB_Family_Edit_Single.RowDataSE("Alert_Days", CInt(Days))
                        DB_Family_Edit_Single.UpdateRowSE()
                    End If
                End If
            Loop
            ' Save runs once after all lines, so the clearing above is saved even when no line
            ' adds a row.
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(1048, ex)
            End Try
            SR.Close()
            SR.Dispose()
            End Using
            ' One log entry per file, written after the save attempt whether or not it succeeded.
            Process_Records(Process_postion) = "Asset Alerts - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(1047, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Partial update of one asset. Fields: 1 asset id, 2 compliance date, 3 category, 4 status, 5
    ''' location, 6 used by, 7 added, 8 acquisition, 9 warranty. Empty text or a numeric value of 0
    ''' leaves that field unchanged.
    ''' </summary>
    Public Sub Update_Asset_Bulk_Items(ByVal New_Data() As String)
        Try
            Dim asset_id As Integer = Get_Asset_Record_Setup_id(CInt(Val(New_Data(1))))
            ' Val of any non-negative number, or of text, passes the first test. So the compliance
            ' row is opened unless field 3 is negative and field 2 is empty.
            If Val(New_Data(3)) > -1 Or New_Data(2) > "" Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_asset_Compliance] " & "WHERE [asset_id] =" & asset_id & ";")
                If MaxRowSE > -1 Then
                    If New_Data(2) > "" Then
                        DB_Family_Edit_Single.EditSE("compliance", 0, Go_Fix_Date(New_Data(2)))
                    End If
                    ' Category is changed only for a positive value, so 0 skips it even when the
                    ' block above was entered.
                    If Val(New_Data(3)) > 0 Then
                        DB_Family_Edit_Single.EditSE("Category_id", 0, Get_Asset_Category_Setup_id(CInt(Val(New_Data(3)))))
                    End If
                End If
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch
                End Try
            End If
            ' Update follows the VB convention of -1 for True. It ensures the asset row is saved
            ' only when at least one field was edited.
            Dim Update As Integer = 0
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_asset] " & "WHERE [asset_id] =" & asset_id & ";")
            If MaxRowSE > -1 Then
                If Val(New_Data(4)) > 0 Then
                    DB_Family_Edit_Single.EditSE("Status_id", 0, Get_Asset_Status_Setup_id(CInt(Val(New_Data(4)))))
                    Update = -1
                End If
                If Val(New_Data(5)) > 0 Then
                    DB_Family_Edit_Single.EditSE("Location_id", 0, Get_Asset_Location_Setup_id(CInt(Val(New_Data(5)))))
                    Update = -1
                End If
                If New_Data(6) > "" Then
                    DB_Family_Edit_Single.EditSE("Used_BY", 0, New_Data(6))
                    Update = -1
                End If
                If New_Data(7) > "" Then
                    DB_Family_Edit_Single.EditSE("added", 0, Go_Fix_Date(New_Data(7)))
                    Update = -1
                End If
                If New_Data(8) > "" Then
                    DB_Family_Edit_Single.EditSE("Acquisition", 0, Go_Fix_Date(New_Data(8)))
                    Update = -1
                End If
                If New_Data(9) > "" Then
                    DB_Family_Edit_Single.EditSE("Warranty", 0, Go_Fix_Date(New_Data(9)))
                    Update = -1
                End If
                If Update = -1 Then
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1044, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the stored value of one asset from field 2.
    ''' </summary>
    Public Sub Update_Asset_Depreciate(ByVal New_data() As String)
        Try
            Dim asset_id As Integer = Get_Asset_Record_Setup_id(CInt(Val(New_data(1))))
            ' The Val/CStr/Val round trip keeps only the leading number. For example, "12.5abc"
            ' becomes 12.5, and text with no leading digits becomes 0, which is then stored.
            Dim txt_value As String = CStr(Val(New_data(2)))
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_asset] " & "WHERE [asset_id] =" & asset_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("Asset_Value", 0, Val(txt_value))
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch
                End Try
            End If
        Catch ex As Exception
            Error_Record(1042, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds or removes asset images from a list file. Each line gives an action, an incoming asset
    ''' id and, for additions, a file name inside the unpack folder.
    ''' </summary>
    Public Sub Update_Asset_Portrait(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim Folder_Type As String = "Portrait"
            Dim Old_File_Name As String = ""
            ' The list is read from the first .APF file that GetFiles returns. With none, the
            ' reader is opened on the folder path itself, which throws and reaches
            ' Error_Record(1041).
            Dim CRLF() As String = IO.Directory.GetFiles(Update_Unpack_Folder, "*.APF")
            Dim File_Info As IO.FileInfo
            For Each foundFileName As String In CRLF
                File_Info = New IO.FileInfo(foundFileName)
                Old_File_Name = File_Info.Name
                Exit For
            Next
            Using SR As New IO.StreamReader(Update_Unpack_Folder & Old_File_Name)
            Dim Action As String
            Dim New_File_Name As String
            Dim category_id As Integer
            Dim Old_File As String
            Do While SR.Peek <> -1
                New_Data = SR.ReadLine.Split("☺"c)
                Action = New_Data(0)
                ' category_id holds the result of Get_Asset_Record_Setup_id. It names the image
                ' Asset_<id>.jpg and selects the Tbl_Asset row, so lines for unknown assets do
                ' nothing.
                category_id = Get_Asset_Record_Setup_id(CInt(Val(New_Data(1))))
                New_File_Name = "Asset_" & category_id & ".jpg"
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Asset] Where [Asset_Id]=" & category_id & ";")

                If MaxRowSE > -1 Then
                    ' "ADD" in any letter case copies the image. Every other action deletes the
                    ' stored image.
                    If UCase(Action) = "ADD" Then
                        Old_File = New_Data(2)
                        ' The named file is used only when its full path resolves inside the
                        ' unpack folder. Otherwise it is neither copied nor deleted.
                        If Is_Inside_Unpack_Folder(Old_File) Then
                            If IO.File.Exists(Update_Unpack_Folder & Old_File) Then
                                ' The copy overwrites any image already stored for this asset. The
                                ' source is then removed whether or not it existed.
                                IO.File.Copy(Update_Unpack_Folder & Old_File, Portrait_Path & New_File_Name, True)
                            End If
                            Try
                                IO.File.Delete(Update_Unpack_Folder & Old_File)
                            Catch ex As Exception
                            End Try
                        End If
                    Else
                        If IO.File.Exists(Portrait_Path & New_File_Name) Then
                            Try
                                IO.File.Delete(Portrait_Path & New_File_Name)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            Loop
            SR.Close()
            SR.Dispose()
            End Using
            Try
                ' The list file itself is removed after processing, then the portrait change step
                ' and the log entry follow.
                IO.File.Delete(Update_Unpack_Folder & Old_File_Name)
            Catch ex As Exception
            End Try
            Cloud_Portrait_Change_Update()
            Process_Records(Process_postion) = "Asset Images Updated - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception
            Error_Record(1041, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when Relative_Name, joined to the unpack folder, resolves to a path under
    ''' that folder's directory. Any path error gives False.
    ''' </summary>
    Private Function Is_Inside_Unpack_Folder(ByVal Relative_Name As String) As Boolean
        Try
            ' Appending "_" and taking the directory name gives the folder without depending on a
            ' trailing separator. For example, "C:\U\" becomes "C:\U\_" and then "C:\U", and the
            ' separator is added back below.
            Dim Base_Path As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(Update_Unpack_Folder & "_"))
            If Not Base_Path.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
                Base_Path &= IO.Path.DirectorySeparatorChar
            End If
            Dim Full_Path As String = IO.Path.GetFullPath(Update_Unpack_Folder & Relative_Name)
            ' With a base of "C:\U\", "a.jpg" resolves to "C:\U\a.jpg" and returns True, while
            ' "..\a.jpg" resolves to "C:\a.jpg" and returns False. Case is ignored.
            Return Full_Path.StartsWith(Base_Path, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the compliance date from field 2 onto the compliance row of the asset in field 1.
    ''' With no row, nothing is edited but SaveSE still runs.
    ''' </summary>
    Public Sub Update_Asset_compliance(ByVal New_Data() As String)
        Try
            Dim asset_id As Integer = Get_Asset_Record_Setup_id(CInt(Val(New_Data(1))))
            Dim Compliance As Object = Go_Fix_Date(New_Data(2))
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_asset_Compliance] " & "WHERE [asset_id] =" & asset_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("compliance", 0, Compliance)
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch
            End Try
        Catch ex As Exception
            Error_Record(1040, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates an asset and its compliance row from one record. Fields: 1 incoming id, 2 added, 3
    ''' name, 4 quantity, 5 status, 6 location, 7 used by, 8 serial, 9 tag, 10 value, 11
    ''' acquisition, 12 warranty, 13 compliance, 14 category, 15 notes, 16 time stamp.
    ''' </summary>
    Public Sub Add_Asset_New(ByVal New_data() As String)
        Try
            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_data(16))
            DB_Family_Edit_Single.OpenSE("Tbl_Asset")
            Dim Runner As Integer
            ' Both rows are written only when get_unique_id returns -1. Runner, as it stands after
            ' the call, becomes the asset id on both tables and is paired with the incoming id
            ' first.
            If get_unique_id(Runner, 84) = -1 Then
                Dim asset_id As Integer = Runner
                Update_Asset_Record_two_id(Runner, CInt(Val(New_data(1))))
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Time_Stamp", Guest_Time_Stamp)
                DB_Family_Edit_Single.RowDataSE("asset_id", CInt(asset_id))
                DB_Family_Edit_Single.RowDataSE("added", Go_Fix_Date(New_data(2)))
                DB_Family_Edit_Single.RowDataSE("Asset", New_data(3))
                DB_Family_Edit_Single.RowDataSE("Quanity", Val(New_data(4)))
                DB_Family_Edit_Single.RowDataSE("Status_id", Get_Asset_Status_Setup_id(CInt(Val(New_data(5)))))
                DB_Family_Edit_Single.RowDataSE("Location_id", Get_Asset_Location_Setup_id(CInt(Val(New_data(6)))))
                DB_Family_Edit_Single.RowDataSE("Used_BY", New_data(7))
                DB_Family_Edit_Single.RowDataSE("Serial", New_data(8))
                DB_Family_Edit_Single.RowDataSE("Asset_Tag", New_data(9))
                DB_Family_Edit_Single.RowDataSE("Asset_Value", New_data(10))
                ' Empty optional dates are stored as empty strings rather than being run through
                ' Go_Fix_Date.
                If Len(New_data(11)) > 0 Then
                    Add_date = Go_Fix_Date(New_data(11))
                    DB_Family_Edit_Single.RowDataSE("Acquisition", Add_date)
                Else
                    DB_Family_Edit_Single.RowDataSE("Acquisition", "")
                End If
                If Len(New_data(12)) > 0 Then
                    Add_date = Go_Fix_Date(New_data(12))
                    DB_Family_Edit_Single.RowDataSE("Warranty", Add_date)
                Else
                    DB_Family_Edit_Single.RowDataSE("Warranty", "")
                End If
                Dim New_Notes As String = Convert_Notes_Back(New_data(15))
                DB_Family_Edit_Single.RowDataSE("Notes", New_Notes)
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch
                End Try
            ' The second editor writes the compliance row for the same id, so the asset table
            ' stays open on the first editor.
            DB_Family_Edit_Single2.OpenSE2("Tbl_Asset_Compliance")
            DB_Family_Edit_Single2.AddRowSE2()
            DB_Family_Edit_Single2.RowDataSE2("asset_id", CInt(Runner))
            If Len(New_data(13)) > 0 Then
                Add_date = Go_Fix_Date(New_data(13))
                DB_Family_Edit_Single2.RowDataSE2("Compliance", Add_date)
            Else
                DB_Family_Edit_Single2.RowDataSE2("Compliance", "")
            End If
            DB_Family_Edit_Single2.RowDataSE2("Category_id", Get_Asset_Category_Setup_id(CInt(Val(New_data(14)))))
            DB_Family_Edit_Single2.UpdateRowSE2()
            Try
                DB_Family_Edit_Single2.SaveSE2()
            Catch
            End Try
            End If
        Catch ex As Exception
            Error_Record(1025, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored Time_Stamp of an asset. When there is no row, or the value cannot be read
    ''' as a date, it returns 1 Jan 1900 00:00:01, so any later incoming stamp wins in Edit_Asset.
    ''' </summary>
    Public Function Get_Asset_Time_Stamp(ByVal asset_id As Integer) As Date
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Asset] WHERE [Asset_id] = " & asset_id & ";")
            If MaxRowSE > -1 Then
                Return CDate(DB_Family_Edit_Single.ViewSE("Time_Stamp", 0))
            Else
                Return New Date(1900, 1, 1, 0, 0, 1)
            End If
        Catch ex As Exception
            Return New Date(1900, 1, 1, 0, 0, 1)
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every field of an asset and its compliance row, using the same field layout as
    ''' Add_Asset_New. The edit is applied only when the incoming stamp in field 16 is strictly
    ''' later than the stored one, so equal stamps are ignored.
    ''' </summary>
    Public Sub Edit_Asset(ByVal New_Data() As String)
        Try
            ' CInt is used here rather than Val, so a non-numeric id throws and goes to
            ' Error_Record(1031).
            Dim asset_id As Integer = Get_Asset_Record_Setup_id(CInt(New_Data(1)))
            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(16))
            DB_Time_Stamp = Get_Asset_Time_Stamp(asset_id)
            If Guest_Time_Stamp > DB_Time_Stamp Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Asset] Where [asset_id]=" & asset_id & ";")
                ' Both editors are opened before any edit. Each saves separately, so a failed
                ' asset save does not stop the compliance update.
                DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [Tbl_Asset_Compliance] Where [asset_id]=" & asset_id & ";")
                DB_Family_Edit_Single.EditSE("added", 0, Go_Fix_Date(New_Data(2)))
                DB_Family_Edit_Single.EditSE("Asset", 0, New_Data(3))
                DB_Family_Edit_Single.EditSE("Quanity", 0, Val(New_Data(4)))
                DB_Family_Edit_Single.EditSE("Status_id", 0, Get_Asset_Status_Setup_id(CInt(Val(New_Data(5)))))
                DB_Family_Edit_Single.EditSE("Location_id", 0, Get_Asset_Location_Setup_id(CInt(Val(New_Data(6)))))
                DB_Family_Edit_Single.EditSE("Used_BY", 0, New_Data(7))
                DB_Family_Edit_Single.EditSE("Serial", 0, New_Data(8))
                DB_Family_Edit_Single.EditSE("Asset_Tag", 0, New_Data(9))
                DB_Family_Edit_Single.EditSE("Asset_Value", 0, New_Data(10))
                ' Blank dates write an empty string, clearing the stored value instead of keeping
                ' it.
                If Len(New_Data(11)) > 0 Then
                    Add_date = Go_Fix_Date(New_Data(11))
                    DB_Family_Edit_Single.EditSE("Acquisition", 0, Add_date)
                Else
                    DB_Family_Edit_Single.EditSE("Acquisition", 0, "")
                End If
                If Len(New_Data(12)) > 0 Then
                    Add_date = Go_Fix_Date(New_Data(12))
                    DB_Family_Edit_Single.EditSE("Warranty", 0, Add_date)
                Else
                    DB_Family_Edit_Single.EditSE("Warranty", 0, "")
                End If
                Dim New_Notes As String = Convert_Notes_Back(New_Data(15))
                DB_Family_Edit_Single.EditSE("Notes", 0, New_Notes)
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch
                End Try
                If Len(New_Data(13)) > 0 Then
                    Add_date = Go_Fix_Date(New_Data(13))
                    DB_Family_Edit_Single2.EditSE2("Compliance", 0, Add_date)
                Else
                    DB_Family_Edit_Single2.EditSE2("Compliance", 0, "")
                End If
                DB_Family_Edit_Single2.EditSE2("Category_id", 0, Get_Asset_Category_Setup_id(CInt(Val(New_Data(14)))))
                Try
                    DB_Family_Edit_Single2.SaveSE2()
                Catch
                End Try
            End If
        Catch ex As Exception
            Error_Record(1031, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every asset listed from element 1 onward, each one an incoming id. For example, an
    ''' array of length 4 deletes three assets.
    ''' </summary>
    Public Sub Delete_Asset(ByVal New_data() As String)
        Try
            Dim asset_id As Integer
            For Item_Index As Integer = 1 To UBound(New_data)
                asset_id = Get_Asset_Record_Setup_id(CInt(Val(New_data(Item_Index))))
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_asset] " & "WHERE [asset_id] =" & asset_id & ";")
                ' All matching Tbl_asset rows are removed, then the image under the same
                ' Asset_<id>.jpg name used by Update_Asset_Portrait is removed.
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch
                End Try
                Try
                    ' File errors are swallowed per asset, so one failure does not stop the
                    ' remaining deletions.
                    If IO.File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                        IO.File.Delete(Portrait_Path & "Asset_" & asset_id & ".jpg")
                    End If
                Catch
                End Try
            Next
        Catch ex As Exception
            Error_Record(1035, ex)
        End Try
    End Sub
End Module
