''' <summary>
''' Shared helpers for the sign screens. One formats a stored date string as a clock time. The other
''' chooses which mobile number and email to use for a person, checking the person's own value
''' before the family's.
''' </summary>
Module Sign_Common

    ''' <summary>
    ''' Empty input gives an empty result. Otherwise CDate parses the string, so an unparseable
    ''' value raises an error to the caller. Dates in the year 2000 or earlier also give an empty
    ''' result; for example, a 2021 date at 14:05 yields "2:05 PM".
    ''' </summary>
    Public Sub Return_Time_Hr_MM(dt As String, ByRef out As String)
        If Len(dt) = 0 Then
            out = ""
            Exit Sub
        End If
        Dim Date_action_stamp As Date = CDate(dt)

        If Date_action_stamp.Year > 2000 Then

            out = Date_action_stamp.ToString("h:mm tt")
        Else
            out = ""
        End If
    End Sub



    ' As 003's Manage_Links holds it.
    ''' <summary>
    ''' Picks the preferred SMS and email contact for one person. Any failure is swallowed: outputs
    ''' already set keep their values and the rest stay 0.
    ''' </summary>
    Public Sub Find_Sign_SmS_Mobile_Preffered(ByVal person_id As Integer, ByRef Contact_Mobile_Option As Integer, _
                                                                                ByRef Contact_Mobile_Person_id As Integer, ByRef Contact_Email_Option As Integer, _
                                                                                ByRef Contact_Email_Person_id As Integer)
        Try
            Contact_Mobile_Option = 0
            Contact_Mobile_Person_id = 0
            Contact_Email_Option = 0
            Contact_Email_Person_id = 0
            '
            ' find Sms Option
            '
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_id]=" & person_id & ";")
            ' Only row 0 is read. Option 3 keeps the person's own mobile along with their id;
            ' option 1 falls back to the family mobile with person id 0.
            If MaxRowSV > -1 Then
                If Len(CStr(DB_Family_View_Single.ViewSV("Mobile_Phone", 0))) > 0 Then
                    Contact_Mobile_Option = 3
                    Contact_Mobile_Person_id = person_id
                Else
                    If Len(CStr(DB_Family_View_Single.ViewSV("Family_Mobile", 0))) > 0 Then
                        Contact_Mobile_Option = 1
                        Contact_Mobile_Person_id = 0
                    End If
                End If
            End If
            '
            ' find Email Option
            '
100:        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_id]=" & person_id & ";")
            ' The same shared view is reopened for email, so the SMS result set is gone from here
            ' on, and any set a caller had loaded into DB_Family_View_Single is replaced.
            If MaxRowSV > -1 Then
                If Len(CStr(DB_Family_View_Single.ViewSV("Personal_email", 0))) > 0 Then
                    Contact_Email_Option = 3
                    Contact_Email_Person_id = person_id
                    Exit Sub
                Else
                    If Len(CStr(DB_Family_View_Single.ViewSV("Family_email", 0))) > 0 Then
                        Contact_Email_Option = 1
                        Contact_Email_Person_id = 0
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
