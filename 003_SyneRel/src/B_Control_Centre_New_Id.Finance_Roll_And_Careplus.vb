' Records, for each of nine kinds of setup record, a pair made of an old record id and its
' replacement id, tagged with the machine's Mac_address. Later it turns an old id into its
' replacement. Each kind has an Update sub and a Get function. The Update sub appends one entry to
' three parallel module-level arrays: machine, old id and new id. The Get function scans those
' arrays and returns the new id from the first entry whose old id and stored machine match, or
' else returns the id it was given. An Update must run before the matching Get for the translation
' to take effect, both read the shared Mac_address at call time, and every failure goes to
' Error_Record with a code of its own from 400 to 417.
Partial Module B_Control_Centre_New_Id
    ''' <summary>
    ''' Adds at the end so earlier entries keep their indexes. The three arrays each grow by one in
    ''' this call, so index x in each of them describes the same mapping, which the Get lookup
    ''' depends on. The arrays must already exist, because UBound on an array that is Nothing throws
    ''' and the entry would then only be logged.
    ''' </summary>
    Public Sub Update_Finance_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ' The machine is taken from Mac_address as it is at this moment, so a later Get
            ' matches this entry only while Mac_address still holds the same value.
            ReDim Preserve New_ID_Finance_File_Mac(UBound(New_ID_Finance_File_Mac) + 1)
            New_ID_Finance_File_Mac(UBound(New_ID_Finance_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Finance_File(UBound(Old_ID_Finance_File) + 1)
            ' The old id is the key the Get lookup searches for. An id_old of 0 or below is stored
            ' but can never be matched.
            Old_ID_Finance_File(UBound(Old_ID_Finance_File)) = id_old

            ReDim Preserve New_ID_Finance_File(UBound(New_ID_Finance_File) + 1)
            New_ID_Finance_File(UBound(New_ID_Finance_File)) = id


        Catch ex As Exception
            Error_Record(400, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Linear scan in insertion order that returns at the first hit. If the same old id was
    ''' recorded twice for this machine, the earlier replacement wins. Only one step is taken: with
    ''' entries 12→57 and 57→80, passing 12 gives 57, not 80.
    ''' </summary>
    Function Get_Correct_Finance_Setup_id(Finance_Id As Integer) As Integer
        Try

            ' The loop bound comes from the old id array, but the machine and new id arrays are
            ' read with the same x, so they must be at least as long.
            For x = 0 To UBound(Old_ID_Finance_File)
                ' Entries with an old id of 0 or below are passed over. An Integer slot that was
                ' never assigned holds 0, so such slots are skipped.
                If Old_ID_Finance_File(x) > 0 Then
                    ' Worked example: after Update_Finance_Setup_two_id(57, 12) with Mac_address
                    ' "A", passing 12 here returns 57 while Mac_address is "A". Under any other
                    ' machine value it returns 12, and passing 13 returns 13.
                    If Mac_address = New_ID_Finance_File_Mac(x) Then
                        If Finance_Id = Old_ID_Finance_File(x) Then
                            'Finance_id has been updated so update on database
                            Return New_ID_Finance_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(401, ex)
        End Try

        ' Reached when nothing matched or after an exception was logged as 401, so the caller gets
        ' the id it passed in.
        Return Finance_Id
    End Function

    ''' <summary>
    ''' Same three-step append as the finance version, applied to the roll arrays; any exception is
    ''' logged as 402 and the sub returns normally.
    ''' </summary>
    Public Sub Update_Roll_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Roll_File_Mac(UBound(New_ID_Roll_File_Mac) + 1)
            New_ID_Roll_File_Mac(UBound(New_ID_Roll_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Roll_File(UBound(Old_ID_Roll_File) + 1)
            Old_ID_Roll_File(UBound(Old_ID_Roll_File)) = id_old

            ReDim Preserve New_ID_Roll_File(UBound(New_ID_Roll_File) + 1)
            New_ID_Roll_File(UBound(New_ID_Roll_File)) = id


        Catch ex As Exception
            Error_Record(402, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same lookup over the roll arrays: the first entry with a positive matching old id and the
    ''' current machine supplies the result.
    ''' </summary>
    Function Get_Correct_Roll_Setup_id(Roll_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Roll_File)
                If Old_ID_Roll_File(x) > 0 Then
                    If Mac_address = New_ID_Roll_File_Mac(x) Then
                        If Roll_Id = Old_ID_Roll_File(x) Then
                            'Roll_id has been updated so update on database
                            Return New_ID_Roll_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(403, ex)
        End Try

        ' The unchanged Roll_Id comes back when no entry matches and also after an error logged as
        ' 403.
        Return Roll_Id
    End Function

    ''' <summary>
    ''' Appends machine, old id and new id to the three weekly arrays. They must grow and be filled
    ''' in step for the weekly lookup to pair them correctly.
    ''' </summary>
    Public Sub Update_Weekly_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Weekly_File_Mac(UBound(New_ID_Weekly_File_Mac) + 1)
            New_ID_Weekly_File_Mac(UBound(New_ID_Weekly_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Weekly_File(UBound(Old_ID_Weekly_File) + 1)
            Old_ID_Weekly_File(UBound(Old_ID_Weekly_File)) = id_old

            ReDim Preserve New_ID_Weekly_File(UBound(New_ID_Weekly_File) + 1)
            New_ID_Weekly_File(UBound(New_ID_Weekly_File)) = id


        Catch ex As Exception
            Error_Record(404, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Translates a weekly id through the entries recorded by Update_Weekly_Setup_two_id on this
    ''' machine; the first match wins.
    ''' </summary>
    Function Get_Correct_Weekly_Setup_id(Weekly_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Weekly_File)
                If Old_ID_Weekly_File(x) > 0 Then
                    If Mac_address = New_ID_Weekly_File_Mac(x) Then
                        If Weekly_Id = Old_ID_Weekly_File(x) Then
                            'id has been updated so update on database
                            Return New_ID_Weekly_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(405, ex)
        End Try

        ' No match, or an exception logged as 405, gives back Weekly_Id unchanged.
        Return Weekly_Id
    End Function

    ''' <summary>
    ''' Records one weekly-sub mapping for the current machine; failures are logged under 406.
    ''' </summary>
    Public Sub Update_Weekly_Sub_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Weekly_Sub_File_Mac(UBound(New_ID_Weekly_Sub_File_Mac) + 1)
            New_ID_Weekly_Sub_File_Mac(UBound(New_ID_Weekly_Sub_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Weekly_Sub_File(UBound(Old_ID_Weekly_Sub_File) + 1)
            Old_ID_Weekly_Sub_File(UBound(Old_ID_Weekly_Sub_File)) = id_old

            ReDim Preserve New_ID_Weekly_Sub_File(UBound(New_ID_Weekly_Sub_File) + 1)
            New_ID_Weekly_Sub_File(UBound(New_ID_Weekly_Sub_File)) = id


        Catch ex As Exception
            Error_Record(406, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Scans the weekly-sub arrays with the same rules as the other lookups: skip old ids of 0 or
    ''' below, require the stored machine to equal Mac_address, and return the first replacement
    ''' found.
    ''' </summary>
    Function Get_Correct_Weekly_Sub_Setup_id(Weekly_Sub_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Weekly_Sub_File)
                If Old_ID_Weekly_Sub_File(x) > 0 Then
                    If Mac_address = New_ID_Weekly_Sub_File_Mac(x) Then
                        If Weekly_Sub_Id = Old_ID_Weekly_Sub_File(x) Then
                            'Weekly_Sub_id has been updated so update on database
                            Return New_ID_Weekly_Sub_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(407, ex)
        End Try

        ' Falls back to the argument, both on no match and after an error logged as 407.
        Return Weekly_Sub_Id
    End Function

    ''' <summary>
    ''' Appends one Careplus application mapping. The Mac array is written first, then the old id
    ''' and the new id, each at its own new last index.
    ''' </summary>
    Public Sub Update_Careplus_Application_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Careplus_Application_File_Mac(UBound(New_ID_Careplus_Application_File_Mac) + 1)
            New_ID_Careplus_Application_File_Mac(UBound(New_ID_Careplus_Application_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Application_File(UBound(Old_ID_Careplus_Application_File) + 1)
            Old_ID_Careplus_Application_File(UBound(Old_ID_Careplus_Application_File)) = id_old

            ReDim Preserve New_ID_Careplus_Application_File(UBound(New_ID_Careplus_Application_File) + 1)
            New_ID_Careplus_Application_File(UBound(New_ID_Careplus_Application_File)) = id


        Catch ex As Exception
            Error_Record(408, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the replacement recorded for this application id on the current machine; the
    ''' earliest matching entry wins.
    ''' </summary>
    Function Get_Correct_Careplus_Application_Setup_id(Careplus_Application_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Careplus_Application_File)
                If Old_ID_Careplus_Application_File(x) > 0 Then
                    If Mac_address = New_ID_Careplus_Application_File_Mac(x) Then
                        If Careplus_Application_Id = Old_ID_Careplus_Application_File(x) Then
                            'Careplus_Application_id has been updated so update on database
                            Return New_ID_Careplus_Application_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(409, ex)
        End Try

        ' An unmatched id, or one looked up when an exception was logged as 409, comes back as
        ' passed.
        Return Careplus_Application_Id
    End Function

    ''' <summary>
    ''' Records an incident id pair for the current machine in the three incident arrays; errors are
    ''' logged under 410.
    ''' </summary>
    Public Sub Update_Careplus_Incident_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Careplus_Incident_File_Mac(UBound(New_ID_Careplus_Incident_File_Mac) + 1)
            New_ID_Careplus_Incident_File_Mac(UBound(New_ID_Careplus_Incident_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Incident_File(UBound(Old_ID_Careplus_Incident_File) + 1)
            Old_ID_Careplus_Incident_File(UBound(Old_ID_Careplus_Incident_File)) = id_old

            ReDim Preserve New_ID_Careplus_Incident_File(UBound(New_ID_Careplus_Incident_File) + 1)
            New_ID_Careplus_Incident_File(UBound(New_ID_Careplus_Incident_File)) = id


        Catch ex As Exception
            Error_Record(410, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Lookup over the incident arrays: only entries whose positive old id equals the argument and
    ''' whose machine equals Mac_address can supply a result.
    ''' </summary>
    Function Get_Correct_Careplus_Incident_Setup_id(Careplus_Incident_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Careplus_Incident_File)
                If Old_ID_Careplus_Incident_File(x) > 0 Then
                    If Mac_address = New_ID_Careplus_Incident_File_Mac(x) Then
                        If Careplus_Incident_Id = Old_ID_Careplus_Incident_File(x) Then
                            'Careplus_Incident_id has been updated so update on database
                            Return New_ID_Careplus_Incident_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(411, ex)
        End Try

        ' Fallback for no match or an error logged as 411.
        Return Careplus_Incident_Id
    End Function

    ''' <summary>
    ''' Adds a referee id pair tagged with the current Mac_address; failures are logged as 412.
    ''' </summary>
    Public Sub Update_Careplus_Referee_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Careplus_Referee_File_Mac(UBound(New_ID_Careplus_Referee_File_Mac) + 1)
            New_ID_Careplus_Referee_File_Mac(UBound(New_ID_Careplus_Referee_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Referee_File(UBound(Old_ID_Careplus_Referee_File) + 1)
            Old_ID_Careplus_Referee_File(UBound(Old_ID_Careplus_Referee_File)) = id_old

            ReDim Preserve New_ID_Careplus_Referee_File(UBound(New_ID_Careplus_Referee_File) + 1)
            New_ID_Careplus_Referee_File(UBound(New_ID_Careplus_Referee_File)) = id


        Catch ex As Exception
            Error_Record(412, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Translates a referee id using the referee arrays. Entries saved under a different machine
    ''' value are ignored.
    ''' </summary>
    Function Get_Correct_Careplus_Referee_Setup_id(Careplus_Referee_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Careplus_Referee_File)
                If Old_ID_Careplus_Referee_File(x) > 0 Then
                    If Mac_address = New_ID_Careplus_Referee_File_Mac(x) Then
                        If Careplus_Referee_Id = Old_ID_Careplus_Referee_File(x) Then
                            'Careplus_Referee_id has been updated so update on database
                            Return New_ID_Careplus_Referee_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(413, ex)
        End Try

        ' Returns the argument when no entry applies or after an error logged as 413.
        Return Careplus_Referee_Id
    End Function

    ''' <summary>
    ''' Records a security id pair for this machine; errors are logged under 414.
    ''' </summary>
    Public Sub Update_Careplus_Security_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Careplus_Security_File_Mac(UBound(New_ID_Careplus_Security_File_Mac) + 1)
            New_ID_Careplus_Security_File_Mac(UBound(New_ID_Careplus_Security_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Security_File(UBound(Old_ID_Careplus_Security_File) + 1)
            Old_ID_Careplus_Security_File(UBound(Old_ID_Careplus_Security_File)) = id_old

            ReDim Preserve New_ID_Careplus_Security_File(UBound(New_ID_Careplus_Security_File) + 1)
            New_ID_Careplus_Security_File(UBound(New_ID_Careplus_Security_File)) = id


        Catch ex As Exception
            Error_Record(414, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Security lookup with the same first-match rule over entries whose old id is positive and
    ''' whose machine matches.
    ''' </summary>
    Function Get_Correct_Careplus_Security_Setup_id(Careplus_Security_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Careplus_Security_File)
                If Old_ID_Careplus_Security_File(x) > 0 Then
                    If Mac_address = New_ID_Careplus_Security_File_Mac(x) Then
                        If Careplus_Security_Id = Old_ID_Careplus_Security_File(x) Then
                            'Careplus_Security_id has been updated so update on database
                            Return New_ID_Careplus_Security_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(415, ex)
        End Try

        ' Falls back to Careplus_Security_Id when nothing matches or after an error logged as 415.
        Return Careplus_Security_Id
    End Function

    ''' <summary>
    ''' Despite lacking "Careplus" in its name, this sub fills the Careplus compliance arrays that
    ''' Get_Careplus_Compliance_Setup_id reads; errors are logged as 416.
    ''' </summary>
    Public Sub Update_Compliance_Setup_two_id(id As Integer, id_old As Integer)
        Try

            ReDim Preserve New_ID_Careplus_Compliance_File_Mac(UBound(New_ID_Careplus_Compliance_File_Mac) + 1)
            New_ID_Careplus_Compliance_File_Mac(UBound(New_ID_Careplus_Compliance_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Compliance_File(UBound(Old_ID_Careplus_Compliance_File) + 1)
            Old_ID_Careplus_Compliance_File(UBound(Old_ID_Careplus_Compliance_File)) = id_old

            ReDim Preserve New_ID_Careplus_Compliance_File(UBound(New_ID_Careplus_Compliance_File) + 1)
            New_ID_Careplus_Compliance_File(UBound(New_ID_Careplus_Compliance_File)) = id


        Catch ex As Exception
            Error_Record(416, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the compliance arrays filled by Update_Compliance_Setup_two_id and returns the first
    ''' replacement recorded for this id and machine.
    ''' </summary>
    Function Get_Careplus_Compliance_Setup_id(Careplus_Compliance_Id As Integer) As Integer
        Try

            For x = 0 To UBound(Old_ID_Careplus_Compliance_File)
                If Old_ID_Careplus_Compliance_File(x) > 0 Then
                    If Mac_address = New_ID_Careplus_Compliance_File_Mac(x) Then
                        If Careplus_Compliance_Id = Old_ID_Careplus_Compliance_File(x) Then
                            'Careplus_Compliance_id has been updated so update on database
                            Return New_ID_Careplus_Compliance_File(x)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(417, ex)
        End Try

        ' Gives back the original compliance id on no match or after an error logged as 417.
        Return Careplus_Compliance_Id
    End Function
End Module
