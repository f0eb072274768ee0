' Keeps, for several booking and library record kinds, a table that translates an old integer id
' into a new one, with each entry tagged by the shared Mac_address value. Each kind has three
' parallel arrays (Mac, old id, new id). Its Update_..._two_id sub appends one entry to all three,
' and its Get_... function scans them for a translation. The Get functions return the id they were
' given when no entry matches, so callers can pass every id through them. Failures are caught and
' passed to Error_Record with a code that is fixed for each method.
Partial Module B_Control_Centre_New_Id
    ''' <summary>
    ''' Records that old room match id id_old now maps to id for the current Mac_address. For
    ''' example, with each array at UBound 3, a call with id 57 and id_old 12 grows all three arrays
    ''' to UBound 4 and stores Mac_address, 12 and 57 at index 4.
    ''' </summary>
    Public Sub Update_Booking_Room_two_id(id As Integer, id_old As Integer)
        Try
            ' The three arrays are grown in step so that one index ties a Mac, an old id and a new
            ' id together. The lookup reads the Mac and new id arrays at positions taken from the
            ' old id array, so all three must keep the same length.
            ReDim Preserve New_ID_Booking_Room_Match_Mac(UBound(New_ID_Booking_Room_Match_Mac) + 1)
            New_ID_Booking_Room_Match_Mac(UBound(New_ID_Booking_Room_Match_Mac)) = Mac_address
            ReDim Preserve Old_ID_Booking_Room_Match(UBound(Old_ID_Booking_Room_Match) + 1)
            Old_ID_Booking_Room_Match(UBound(Old_ID_Booking_Room_Match)) = id_old
            ReDim Preserve New_ID_Booking_Room_Match(UBound(New_ID_Booking_Room_Match) + 1)
            New_ID_Booking_Room_Match(UBound(New_ID_Booking_Room_Match)) = id
        Catch ex As Exception
            ' A failure, such as UBound on an array that was never allocated, is logged under 477
            ' and not re-raised. Any arrays grown before the failure keep their extra slot.
            Error_Record(477, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Translates an old room match id to the new id recorded for the current Mac_address.
    ''' </summary>
    Public Function Get_Booking_Room_Match_id(Booking_Room_Match_Id As Integer) As Integer
        Try
            ' The scan runs upward from index 0 and returns on the first hit. If the same old id
            ' was stored twice for one Mac_address, the earliest pair wins.
            For zzi = 0 To UBound(Old_ID_Booking_Room_Match)
                ' Slots holding zero or a negative old id are skipped. A default-filled slot
                ' therefore never matches, and asking for id 0 always falls through to return 0
                ' unchanged.
                If Old_ID_Booking_Room_Match(zzi) > 0 Then
                    ' Only pairs stored under the current Mac_address count. A pair stored under
                    ' another value is ignored even when its old id matches.
                    If Mac_address = New_ID_Booking_Room_Match_Mac(zzi) Then
                        If Booking_Room_Match_Id = Old_ID_Booking_Room_Match(zzi) Then
                            Return New_ID_Booking_Room_Match(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' An index outside the Mac or new id array lands here. It is logged under 478, and the
            ' input id is then returned as if nothing matched.
            Error_Record(478, ex)
        End Try
        ' With the pair 12 to 57 stored for this Mac_address, asking for 12 gives 57 and asking
        ' for 13 gives 13.
        Return Booking_Room_Match_Id
    End Function
    ''' <summary>
    ''' Appends a venue match pair in the same way as the room version, growing three venue arrays
    ''' by one slot each.
    ''' </summary>
    Public Sub Update_Booking_Venue_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Booking_Venue_Match_Mac(UBound(New_ID_Booking_Venue_Match_Mac) + 1)
            New_ID_Booking_Venue_Match_Mac(UBound(New_ID_Booking_Venue_Match_Mac)) = Mac_address
            ReDim Preserve Old_ID_Booking_Venue_Match(UBound(Old_ID_Booking_Venue_Match) + 1)
            Old_ID_Booking_Venue_Match(UBound(Old_ID_Booking_Venue_Match)) = id_old
            ReDim Preserve New_ID_Booking_Venue_Match(UBound(New_ID_Booking_Venue_Match) + 1)
            New_ID_Booking_Venue_Match(UBound(New_ID_Booking_Venue_Match)) = id
        Catch ex As Exception
            ' Logged under 479; the call returns normally.
            Error_Record(479, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Venue lookup with the same three tests: positive old id, same Mac_address, equal old id. The
    ''' first hit wins.
    ''' </summary>
    Public Function Get_Booking_Venue_Match_id(Booking_Venue_Match_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Booking_Venue_Match)
                If Old_ID_Booking_Venue_Match(zzi) > 0 Then
                    If Mac_address = New_ID_Booking_Venue_Match_Mac(zzi) Then
                        If Booking_Venue_Match_Id = Old_ID_Booking_Venue_Match(zzi) Then
                            Return New_ID_Booking_Venue_Match(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(480, ex)
        End Try
        ' An unmatched or failed venue lookup gives back the id it was passed.
        Return Booking_Venue_Match_Id
    End Function
    ''' <summary>
    ''' Appends an admin match pair to its own three parallel arrays, keeping them the same length.
    ''' </summary>
    Public Sub Update_Booking_Admin_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Booking_Admin_Match_Mac(UBound(New_ID_Booking_Admin_Match_Mac) + 1)
            New_ID_Booking_Admin_Match_Mac(UBound(New_ID_Booking_Admin_Match_Mac)) = Mac_address
            ReDim Preserve Old_ID_Booking_Admin_Match(UBound(Old_ID_Booking_Admin_Match) + 1)
            Old_ID_Booking_Admin_Match(UBound(Old_ID_Booking_Admin_Match)) = id_old
            ReDim Preserve New_ID_Booking_Admin_Match(UBound(New_ID_Booking_Admin_Match) + 1)
            New_ID_Booking_Admin_Match(UBound(New_ID_Booking_Admin_Match)) = id
        Catch ex As Exception
            Error_Record(481, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Admin lookup works like the others, so an id with no stored pair for this Mac_address, or
    ''' any id of zero or less, comes back unchanged.
    ''' </summary>
    Public Function Get_Booking_Admin_Match_id(Booking_Admin_Match_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Booking_Admin_Match)
                If Old_ID_Booking_Admin_Match(zzi) > 0 Then
                    If Mac_address = New_ID_Booking_Admin_Match_Mac(zzi) Then
                        If Booking_Admin_Match_Id = Old_ID_Booking_Admin_Match(zzi) Then
                            Return New_ID_Booking_Admin_Match(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Logged under 482, after which the input id is returned.
            Error_Record(482, ex)
        End Try
        Return Booking_Admin_Match_Id
    End Function
    ''' <summary>
    ''' Appends an event match pair, tagged with Mac_address, to the event arrays.
    ''' </summary>
    Public Sub Update_Booking_Event_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Booking_Event_Match_Mac(UBound(New_ID_Booking_Event_Match_Mac) + 1)
            New_ID_Booking_Event_Match_Mac(UBound(New_ID_Booking_Event_Match_Mac)) = Mac_address
            ReDim Preserve Old_ID_Booking_Event_Match(UBound(Old_ID_Booking_Event_Match) + 1)
            Old_ID_Booking_Event_Match(UBound(Old_ID_Booking_Event_Match)) = id_old
            ReDim Preserve New_ID_Booking_Event_Match(UBound(New_ID_Booking_Event_Match) + 1)
            New_ID_Booking_Event_Match(UBound(New_ID_Booking_Event_Match)) = id
        Catch ex As Exception
            Error_Record(483, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Event lookup returns the new id of the first matching event pair, or the input id otherwise.
    ''' </summary>
    Public Function Get_Booking_Event_Match_id(Booking_Event_Match_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Booking_Event_Match)
                If Old_ID_Booking_Event_Match(zzi) > 0 Then
                    If Mac_address = New_ID_Booking_Event_Match_Mac(zzi) Then
                        If Booking_Event_Match_Id = Old_ID_Booking_Event_Match(zzi) Then
                            Return New_ID_Booking_Event_Match(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Logged under 484; control falls through to the final Return.
            Error_Record(484, ex)
        End Try
        Return Booking_Event_Match_Id
    End Function
    ''' <summary>
    ''' Appends a library project pair. A later Get_Library_Project_id call with id_old then yields
    ''' id, as long as Mac_address still has the same value.
    ''' </summary>
    Public Sub Update_Library_Project_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Library_Project_Mac(UBound(New_ID_Library_Project_Mac) + 1)
            New_ID_Library_Project_Mac(UBound(New_ID_Library_Project_Mac)) = Mac_address
            ReDim Preserve Old_ID_Library_Project(UBound(Old_ID_Library_Project) + 1)
            Old_ID_Library_Project(UBound(Old_ID_Library_Project)) = id_old
            ReDim Preserve New_ID_Library_Project(UBound(New_ID_Library_Project) + 1)
            New_ID_Library_Project(UBound(New_ID_Library_Project)) = id
        Catch ex As Exception
            Error_Record(485, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Project lookup scans the project arrays from index 0 and returns the first new id whose old
    ''' id and Mac both match.
    ''' </summary>
    Public Function Get_Library_Project_id(Library_Project_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Library_Project)
                If Old_ID_Library_Project(zzi) > 0 Then
                    If Mac_address = New_ID_Library_Project_Mac(zzi) Then
                        If Library_Project_Id = Old_ID_Library_Project(zzi) Then
                            Return New_ID_Library_Project(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(486, ex)
        End Try
        ' Unmatched project ids pass through unchanged.
        Return Library_Project_Id
    End Function
    ''' <summary>
    ''' Appends a library asset pair to its three arrays in step.
    ''' </summary>
    Public Sub Update_Library_Asset_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Library_Asset_Mac(UBound(New_ID_Library_Asset_Mac) + 1)
            New_ID_Library_Asset_Mac(UBound(New_ID_Library_Asset_Mac)) = Mac_address
            ReDim Preserve Old_ID_Library_Asset(UBound(Old_ID_Library_Asset) + 1)
            Old_ID_Library_Asset(UBound(Old_ID_Library_Asset)) = id_old
            ReDim Preserve New_ID_Library_Asset(UBound(New_ID_Library_Asset) + 1)
            New_ID_Library_Asset(UBound(New_ID_Library_Asset)) = id
        Catch ex As Exception
            Error_Record(487, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Asset lookup uses the same positive-id, Mac and old-id tests, with the first match winning.
    ''' </summary>
    Public Function Get_Library_Asset_id(Library_Asset_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Library_Asset)
                If Old_ID_Library_Asset(zzi) > 0 Then
                    If Mac_address = New_ID_Library_Asset_Mac(zzi) Then
                        If Library_Asset_Id = Old_ID_Library_Asset(zzi) Then
                            Return New_ID_Library_Asset(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(488, ex)
        End Try
        ' Returns the input asset id when no pair applies or after an error logged as 488.
        Return Library_Asset_Id
    End Function
    ''' <summary>
    ''' Appends a library resource pair, growing the Mac, old and new resource arrays by one each.
    ''' </summary>
    Public Sub Update_Library_Resource_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Library_Resource_Mac(UBound(New_ID_Library_Resource_Mac) + 1)
            New_ID_Library_Resource_Mac(UBound(New_ID_Library_Resource_Mac)) = Mac_address
            ReDim Preserve Old_ID_Library_Resource(UBound(Old_ID_Library_Resource) + 1)
            Old_ID_Library_Resource(UBound(Old_ID_Library_Resource)) = id_old
            ReDim Preserve New_ID_Library_Resource(UBound(New_ID_Library_Resource) + 1)
            New_ID_Library_Resource(UBound(New_ID_Library_Resource)) = id
        Catch ex As Exception
            Error_Record(489, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Resource lookup returns the first stored new id for this Mac_address and old id.
    ''' </summary>
    Public Function Get_Library_Resource_id(Library_Resource_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Library_Resource)
                If Old_ID_Library_Resource(zzi) > 0 Then
                    If Mac_address = New_ID_Library_Resource_Mac(zzi) Then
                        If Library_Resource_Id = Old_ID_Library_Resource(zzi) Then
                            Return New_ID_Library_Resource(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(490, ex)
        End Try
        ' Unmatched resource ids are returned as given.
        Return Library_Resource_Id
    End Function
    ''' <summary>
    ''' Appends a library category pair, using the arrays spelled Catagory.
    ''' </summary>
    Public Sub Update_Library_Catagory_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Library_Catagory_Mac(UBound(New_ID_Library_Catagory_Mac) + 1)
            New_ID_Library_Catagory_Mac(UBound(New_ID_Library_Catagory_Mac)) = Mac_address
            ReDim Preserve Old_ID_Library_Catagory(UBound(Old_ID_Library_Catagory) + 1)
            Old_ID_Library_Catagory(UBound(Old_ID_Library_Catagory)) = id_old
            ReDim Preserve New_ID_Library_Catagory(UBound(New_ID_Library_Catagory) + 1)
            New_ID_Library_Catagory(UBound(New_ID_Library_Catagory)) = id
        Catch ex As Exception
            Error_Record(491, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Category lookup follows the same pattern; a duplicate old id resolves to the earliest stored
    ''' pair.
    ''' </summary>
    Public Function Get_Library_Catagory_id(Library_Catagory_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Library_Catagory)
                If Old_ID_Library_Catagory(zzi) > 0 Then
                    If Mac_address = New_ID_Library_Catagory_Mac(zzi) Then
                        If Library_Catagory_Id = Old_ID_Library_Catagory(zzi) Then
                            Return New_ID_Library_Catagory(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(492, ex)
        End Try
        ' The input category id comes back unchanged when nothing matches.
        Return Library_Catagory_Id
    End Function
    ''' <summary>
    ''' Appends a library history pair; failures here are logged under 494.
    ''' </summary>
    Public Sub Update_Library_History_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Library_History_Mac(UBound(New_ID_Library_History_Mac) + 1)
            New_ID_Library_History_Mac(UBound(New_ID_Library_History_Mac)) = Mac_address
            ReDim Preserve Old_ID_Library_History(UBound(Old_ID_Library_History) + 1)
            Old_ID_Library_History(UBound(Old_ID_Library_History)) = id_old
            ReDim Preserve New_ID_Library_History(UBound(New_ID_Library_History) + 1)
            New_ID_Library_History(UBound(New_ID_Library_History)) = id
        Catch ex As Exception
            Error_Record(494, ex)
        End Try
    End Sub
    ''' <summary>
    ''' History lookup scans the history arrays with the same three tests and returns on the first
    ''' match.
    ''' </summary>
    Public Function Get_Library_History_id(Library_History_Id As Integer) As Integer
        Try
            For zzi = 0 To UBound(Old_ID_Library_History)
                If Old_ID_Library_History(zzi) > 0 Then
                    If Mac_address = New_ID_Library_History_Mac(zzi) Then
                        If Library_History_Id = Old_ID_Library_History(zzi) Then
                            Return New_ID_Library_History(zzi)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Logged under 495; the input history id is then returned.
            Error_Record(495, ex)
        End Try
        ' Unmatched history ids pass through unchanged, like every other Get function in this
        ' module.
        Return Library_History_Id
    End Function
End Module
