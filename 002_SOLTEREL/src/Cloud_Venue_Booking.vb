''' <summary>
''' Appends venue booking records to per-user files in the Dropbox guest session folder, named from
''' church position, file id and user id. Create_Cloud_Venue_Booking adds a line to the .VBN file,
''' and Create_Cloud_booking_New_Item adds one to the .VBI file. Each opens its file in append mode
''' and reports any failure through Cloud_Error_Message. Convert_Date_For_Cloud_BK joins the date
''' parts with '#' and no zero padding, so month 3, day 5, 09:07 gives year#3#5#9#7.
''' Cloud_File_Venue_Setup returns the matching .VBS path.
''' </summary>
Module Cloud_Venue_Booking
    Public Sub Create_Cloud_Venue_Booking(ByVal C_Data As String)
        Try
            Dim FileName As String = Cloud_File_Booking()
            Dim textline As String = C_Data
            Dim objwriter As New System.IO.StreamWriter(FileName, True)
            objwriter.WriteLine(textline)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message() 'Display Cloud Network error message 
        End Try
    End Sub


    Public Function Cloud_File_Booking() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VBN"
    End Function

    Public Function Convert_Date_For_Cloud_BK(ByVal dt1 As Date) As String ' show date   
        Convert_Date_For_Cloud_BK = dt1.Year & "#" & dt1.Month & "#" & dt1.Day & "#" & dt1.Hour & "#" & dt1.Minute
    End Function

    Public Sub Create_Cloud_booking_New_Item(ByVal Current_Commitment_Record As String)
        Try
            Dim FileName As String = Cloud_File_booking_New_Item()
            Dim textline As String = Current_Commitment_Record
            Dim objwriter As New System.IO.StreamWriter(FileName, True)
            objwriter.WriteLine(textline)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message() 'Display Cloud Network error message 
        End Try
    End Sub
    Public Function Cloud_File_booking_New_Item() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VBI"
    End Function

    Public Function Cloud_File_Venue_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VBS"
    End Function



End Module
