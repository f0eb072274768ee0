Imports System.IO

Module Update_New_File

    ''' <summary>
    ''' New_File_Active stays -1 for the whole run and goes back to 0 when it ends, also after an
    ''' exception, which keeps the package. Errors are always recorded but shown only when
    ''' allow_Errors is -1.
    ''' </summary>
    Public Sub Add_New_Family()
        Try
            New_File_Active = -1
            ' insert new file copy that will create new family each time
            ' change all file names to match between parchment cloud and PC6
            Update_File_Names()
            Dim fl As String = ""

            ' this sub uses the process where the ID are obtained from the users file before entering the data

            ' will always be one level of file here
            ' determine the level and update
            For Z = 0 To UBound(Update_Fm_File)
                ' People rows take Surname_Id as set while the area 1 file is handled, so area 1
                ' has to come before area 2 in Update_Fm_File.
                fl = Update_Fm_File(Z)
                Select Case Update_Fm_Area(Z)

                    Case 1

                        Create_New_Family_File(fl)

                    Case 2
                        ' this will update the people.csv
                        Add_New_People(fl)

                    Case Is > 2
                        ' everything else will update like a template
                        ' The  database is open here
                        Update_Common_Family_Areas(Update_Fm_Area(Z), fl)


                End Select

            Next

            ' individual file updates
            ' Here everything will update like a template

            For Z = 0 To UBound(Update_In_File)
                fl = Update_In_File(Z)
                Update_Common_Individual_Areas(Update_In_Area(Z), fl)


            Next

            If System.IO.File.Exists(Current_Unpacked_file) Then
                System.IO.File.Delete(Current_Unpacked_file)
            End If
            New_File_Active = 0
        Catch ex As Exception
            New_File_Active = 0
            Error_Record(68, ex)
            If allow_Errors = -1 Then
                err("Add New File", ex, "", 0)

            End If

        End Try
    End Sub
    ''' <summary>
    ''' Uses New_Data fields 4 to 9 as left by Retrieve_New_Family_Data. If no id can be had,
    ''' nothing is written.
    ''' </summary>
    Public Sub Create_New_Family_File(fl As String)
        Try
            ' this will create the family file for a new install for an ID that is not in use
            Retrieve_New_Family_Data(fl)
            ' get_unique_id stores the new number in Surname_Id, which Add_New_People then uses
            ' for every person.
            If get_unique_id(Surname_Id, 1) = 0 Then
                MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", vbInformation, Pc)
                Throw New Exception("Unable to create unique Surname_id")
            End If

            OpenSE("Tbl_Surname")
            AddRowSE()
            RowDataSE("Surname_id", Surname_Id)
            RowDataSE("Surname", Fix_Cloud_Comma(New_Data(4)))
            RowDataSE("Primary_Name", Fix_Cloud_Comma(New_Data(5)))
            ' Val turns empty or non-numeric text into 0.
            RowDataSE("Condition", Val(New_Data(6)))

            Dim temp_string As String = New_Data(7) ' Created

            ' An empty Created or Last_Edit field is filled with today's date.
            If Len(temp_string) > 0 Then


                RowDataSE("Created", temp_string)
            Else

                RowDataSE("Created", Now.Date)

            End If
            temp_string = New_Data(8)
            If Len(temp_string) > 0 Then

                RowDataSE("Last_Edit", temp_string)
            Else

                RowDataSE("Last_Edit", Now.Date)

            End If
            UpdateRowSE()
            SaveSE()
            ' Pairs the new local Surname_Id with field 9 of the row.
            Update_Family_two_id(Surname_Id, Val(New_Data(9)))
            Family_Groups_TimeStamp(Surname_Id, 1)
        Catch ex As Exception
            Error_Record(69, ex)
            If allow_Errors = -1 Then
                err("Create New Family", ex, "", 0)

            End If
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Reads fl, skipping the first line as a header. Each A1, A2 or C row with a name in field 3
    ''' adds a tbl_people row and a matching tbl_people_Mirror row; other rows are skipped. Both
    ''' tables are saved only after the whole file is read.
    ''' </summary>
    Public Sub Add_New_People(ByVal fl As String)
        Dim myFile As System.IO.StreamReader = Nothing
        Try
            Dim lin As String
            ' open tbl_people
            Dim temp_person_id As Integer
            Dim temp_count As Integer = 0
            OpenSE("tbl_people")
            OpenSE3("tbl_people_Mirror")

            Dim people_count As Integer = -1
            ' The folder and file name are joined as they are, so Update_Unpack_Folder has to end
            ' with a path separator.
            myFile = New System.IO.StreamReader(Update_Unpack_Folder & fl)
            people_count = -1  ' person counter reset
            Dim header As Integer = 0
            Do Until myFile.Peek() = -1
                lin = myFile.ReadLine()
                If header = 0 Then
                    ' skips the header line
                    header = -1


                Else
                    ' Fields are split at every comma, so a field holding a literal comma shifts
                    ' every later field.
                    New_Data = lin.Split(",")
                    clean_data()


                    If (New_Data(0) = "A1" Or New_Data(0) = "A2") AndAlso Len(New_Data(3)) > 0 Then
                        ' Only the first two named A1/A2 rows are taken; any more are ignored.
                        If temp_count < 2 Then ' there are only 2 A level members ever
                            temp_count = temp_count + 1
                            people_count = people_count + 1 ' person counter

                            ' Each person id is saved to the id table at once, so ids are used up
                            ' even if this file later fails. Exit Sub returns before SaveSE, so
                            ' people added so far from this file are not written.
                            If get_unique_id(temp_person_id, 2) = 0 Then
                                MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", vbInformation, Pc)
                                Exit Sub
                            End If
                            Update_People_two_id(temp_person_id, Val(New_Data(2)))
                            AddRowSE()
                            RowDataSE("Surname_id", Surname_Id)
                            RowDataSE("person_id", temp_person_id)
                            RowDataSE("Name", Fix_Cloud_Comma(New_Data(3)))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Active", Val(New_Data(5)))
                            RowDataSE("Privacy", Val(New_Data(6)))
                            RowDataSE("Prospect", Val(New_Data(7)))
                            RowDataSE("Archive", Val(New_Data(8)))
                            RowDataSE("Contact", Val(New_Data(9)))
                            RowDataSE("Decease", Val(New_Data(10)))

                            If people_count = 0 Then
                                RowDataSE("Marital_Fixed", Val(New_Data(14)))
                                RowDataSE("Marital", Val(New_Data(11)))
                            Else

                                RowDataSE("Marital_Fixed", Val(New_Data(14)))
                                RowDataSE("Marital", Val(New_Data(11)))

                            End If

                            ' preferred_name is set only when field 12 is not empty, so otherwise
                            ' the column keeps its default.
                            If Len(New_Data(12)) > 0 Then


                                RowDataSE("preferred_name", Fix_Cloud_Comma(New_Data(12)))

                            End If

                            RowDataSE("Preferred_Name_hidden", Val(New_Data(13)))

                            UpdateRowSE()
                            AddRowSE3()
                            RowDataSE3("Surname_id", Surname_Id)
                            RowDataSE3("person_id", temp_person_id)

                            UpdateRowSE3()

                        End If
                    End If
                    If New_Data(0) = "C" And Len(New_Data(3)) > 0 Then

                        If get_unique_id(temp_person_id, 2) = 0 Then
                            MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", vbInformation, Pc)
                            Exit Sub
                        End If
                        Update_People_two_id(temp_person_id, Val(New_Data(2)))
                        AddRowSE()
                        RowDataSE("Surname_id", Surname_Id)
                        RowDataSE("person_id", temp_person_id)
                        RowDataSE("Name", Fix_Cloud_Comma(New_Data(3)))
                        RowDataSE("Position1", Val(New_Data(4)))
                        RowDataSE("Active", Val(New_Data(5)))
                        RowDataSE("Privacy", Val(New_Data(6)))
                        RowDataSE("Prospect", Val(New_Data(7)))
                        RowDataSE("Archive", Val(New_Data(8)))
                        RowDataSE("Contact", Val(New_Data(9)))
                        RowDataSE("Decease", Val(New_Data(10)))
                        ' For C rows, fields 11 and 14 are not used; marital is 16 when field 10
                        ' is 1, otherwise 1.
                        If Val(New_Data(10)) = 1 Then
                            ' flag deceased if there is a decease field
                            ' if they have passed away they or under marital in case they had a partner previously
                            RowDataSE("Marital_Fixed", 0)
                            RowDataSE("Marital", 16) ' deceased code
                        Else

                            RowDataSE("Marital_Fixed", 0)
                            RowDataSE("Marital", 1) ' single code
                        End If

                        If Len(New_Data(12)) > 0 Then


                            RowDataSE("preferred_name", Fix_Cloud_Comma(New_Data(12)))

                        End If

                        RowDataSE("Preferred_Name_hidden", Val(New_Data(13)))

                        UpdateRowSE()
                        AddRowSE3()
                        RowDataSE3("Surname_id", Surname_Id)
                        RowDataSE3("person_id", temp_person_id)

                        UpdateRowSE3()

                    End If


                End If
60:
            Loop

            myFile.Close()
            myFile.Dispose()
            SaveSE()
            SaveSE3()
            Family_Groups_TimeStamp(Surname_Id, 2)
        Catch ex As Exception
            Error_Record(70, ex)
            If allow_Errors = -1 Then
                err("Add New People", ex, "", 0)

            End If
            Throw
        Finally
            If myFile IsNot Nothing Then myFile.Dispose()
        End Try
    End Sub
End Module
