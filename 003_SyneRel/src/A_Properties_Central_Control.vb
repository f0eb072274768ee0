''' <summary>
''' Applies a batch of class-room changes stored in an unpacked update file. Each line is one change
''' record whose first field is a numeric code, and that code picks the handler module that receives
''' the whole split line. Every line runs in its own error scope, so one bad record is logged and
''' the rest of the file is still applied. After the whole file has been read, one status line
''' naming the updating user is appended to Process_Records.
''' </summary>
Module A_Properties_Central_Control

    ''' <summary>
    ''' User_Name is used only in the closing status message. File_Name is appended directly to
    ''' Update_Unpack_Folder with no separator added, so that folder value has to end with a path
    ''' separator for the file to be found.
    ''' </summary>
    Public Sub Class_Room_People_Properties(ByVal User_Name As String, ByVal File_Name As String)

        Try

            Dim A As Integer

            ' If the file cannot be opened, the constructor throws and the outer handler records
            ' error 1119, and no status line is added.
            Dim Line_data As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            Dim Line_Input As String

            ' Peek returns -1 once the stream is exhausted, so ReadLine inside the loop never
            ' returns Nothing. An empty file dispatches nothing but still produces the status
            ' line.
            While Line_data.Peek <> -1

                Line_Input = Line_data.ReadLine()
                ' Fields are separated by the ☺ character. New_Data is shared state rather than a
                ' local, and a blank line yields a single empty field.
                New_Data = Line_Input.Split("☺")

                ' Val reads only a leading number and gives 0 when there is none, so "12☺..."
                ' selects 12 while "abc☺..." gives 0. The codes 0 and 34, and any code above 46,
                ' match no Case, so such a line is skipped without a log entry.
                A = Val(New_Data(0))

                ' A handler failure is recorded here as error 1148 and the loop continues with the
                ' next line. This includes an index error when a line carries fewer fields than
                ' its handler reads.
                Try

                    ' Codes are grouped by target: 1-4 student, 5-10 pickup, 11-12 teacher, 13-20
                    ' deletions, 21-23 and 27 maintenance, 24-26 contact, 28-33 links, 35-39
                    ' attendance and 40-46 other records. Within 1-10 and 13-16, the odd code is
                    ' the online variant and the even code the offline one.
                    Select Case A
                        Case 1 ' class room student update
                            Properties_Student.Class_Room_Student_Online_Properties(New_Data)
                        Case 2
                            Properties_Student.Class_Room_Student_Offline_Properties(New_Data)
                        Case 3
                            Properties_Student.Class_Room_Student_Online_Alerts(New_Data)
                        Case 4
                            Properties_Student.Class_Room_Student_Offline_Alerts(New_Data)
                        Case 5 ' pickup update
                            Properties_Pickup.Class_Room_Pickup_Online_Properties(New_Data)
                        Case 6
                            Properties_Pickup.Class_Room_Pickup_Offline_Properties(New_Data)
                        Case 7 ' class room pickup pin update
                            Properties_Pickup.Class_Room_Pickup_Online_Pin(New_Data)
                        Case 8 ' class room pickup pin update
                            Properties_Pickup.Class_Room_Pickup_Offline_Pin(New_Data)
                        Case 9 ' pickup notes Online
                            Properties_Pickup.Class_Room_Pickup_Online_Notes(New_Data)
                        Case 10
                            Properties_Pickup.Class_Room_Pickup_Offline_Notes(New_Data)
                        Case 11 ' class room teacher update
                            Properties_Teacher.Class_Room_Teacher_Properties(New_Data)
                        Case 12 ' class rooom teacher notes
                            Properties_Teacher.Class_Room_Teacher_Notes(New_Data)
                        Case 13 ' student delete on line
                            Properties_Delete.Delete_ON_Line_Student(New_Data)
                        Case 14 ' student delete off line
                            Properties_Delete.Delete_Off_Line_Student(New_Data)
                        Case 15 ' pickup delete on line
                            Properties_Delete.Delete_ON_Line_Pickup(New_Data)
                        Case 16 ' pickup delete off line
                            Properties_Delete.Delete_Off_Line_Pickup(New_Data)
                        Case 17 ' delete teacher record
                            Properties_Delete.Delete_Teacher(New_Data)
                        Case 18 ' delete bulk students
                            Properties_Delete.Sub_Delete_Bulk_Students(New_Data)
                        Case 19 ' delete bulk pickup
                            Properties_Delete.Sub_Delete_Bulk_Pickup(New_Data)
                        Case 20 ' delete bulk teacher
                            Properties_Delete.Sub_Delete_Bulk_Teacher(New_Data)
                        Case 21 ' add maintenance days holidays
                            Properties_Maintenance.Sub_Add_Class_Records(New_Data)
                        Case 22 ' delete maintenance days holidays
                            Properties_Maintenance.Sub_Delete_Class_Records1(New_Data)
                        Case 23 ' edit maintenance days holidays
                            Properties_Maintenance.Sub_Delete_Class_Records2(New_Data)
                        Case 24 ' contact details
                            Properties_Contact.Class_Room_Contact_Personal_Properties(New_Data)
                        Case 25 ' contact details
                            Properties_Contact.Class_Room_Contact_Address_Properties(New_Data)
                        Case 26 ' contact details suburb
                            Properties_Contact.Class_Room_Contact_Address_Suburb_Properties(New_Data)
                        Case 27 ' maintenace teachers link
                            Properties_Maintenance.Class_Room_Teacher_Classes(New_Data)
                        Case 28 ' class room links
                            Manage_Links.Manage_Student_Pickup_Links(New_Data)
                        Case 29
                            Manage_Links.Class_Create_Link1(New_Data)
                        Case 30
                            Manage_Links.Class_Create_Link2(New_Data)
                        Case 31
                            Manage_Links.Class_Create_Link3(New_Data)
                        Case 32
                            Manage_Links.Class_Create_Link4(New_Data)
                        Case 33
                            Manage_Links.Class_Create_Link5(New_Data)
                        Case 35 ' delete attendance
                            Manage_Attendance.Class_Manage_Attendance_Delete_Date(New_Data)
                        Case 36
                            Manage_Attendance.Class_Manage_Attendance_Edit_Date(New_Data)
                        Case 37
                            Manage_Attendance.Class_Manage_Attendance_Records(New_Data)
                        Case 38
                            Manage_Attendance.Class_Delete_Student_Record(New_Data)
                        Case 39
                            Manage_Attendance.Class_Default_Dates(New_Data)
                        Case 40 ' manage pin records
                            Manage_Other.Class_Delete_PIN(New_Data)
                        Case 41 ' manage student records
                            Manage_Other.Class_Delete_Student_Records(New_Data)
                        Case 42 ' manage student record edit
                            Manage_Other.Class_Edit_Student_Records(New_Data)
                        Case 43 ' manage students medical records
                            Manage_Other.Manage_Medical_Records(New_Data)
                        Case 44 ' manage pin records
                            Manage_Other.Manage_PIN_Records(New_Data)
                        Case 45
                            Manage_Other.Class_Delete_Pickup_ID(New_Data)
                        Case 46
                            Manage_Other.Manage_Pickup_ID_Records(New_Data)
                    End Select

                Catch ex As Exception
                    X_Common_Modulevb.Error_Record(1148, ex)
                End Try


            End While

            Line_data.Close()
            Line_data.Dispose()

            ' This is reached only after every line has been read. Process_postion is advanced so
            ' the next status message lands in the following slot.
            Process_Records(Process_postion) = "Class Room Records Updated - Updated by " & User_Name
            Process_postion += 1

        Catch ex As Exception
            X_Common_Modulevb.Error_Record(1119, ex)
        End Try

    End Sub

End Module
