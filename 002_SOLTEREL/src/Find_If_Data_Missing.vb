''' <summary>
''' Decides whether a usable mobile number or email address can be found for a teacher, an online
''' pickup person or an offline student record. Each function returns 0 when one exists and -1 when
''' it is missing or the lookup throws. The online checks start from a sign-up table row and accept
''' a filled alternative value at once. Otherwise they follow a stored contact option to a column of
''' the SMS or email menu query, possibly for a different person. All functions share the
''' DB_Family_View_Single2 reader and the MaxRowSV2 bound, so each OpenSV2 call replaces the rows
''' loaded before it, and values must be read before the next query runs.
''' </summary>
Module Find_If_Data_Missing
    ''' <summary>
    ''' Lookup order: Alternative_Mobile on the teacher sign-up row. Then, if Contact_Mobile_Option
    ''' is positive, the column that option names on the chosen person's Qry_Sms_Main_Menu_Group
    ''' row. Otherwise Mobile_Phone and then Family_Mobile on the teacher's own row. The first
    ''' non-empty value gives 0; anything else gives -1.
    ''' </summary>
    Public Function Find_If_Missing_Teacher_Online_Mobile(person_id As Integer) As Integer
        'تلفن همراه برای معلم ها
        Try
            Find_If_Missing_Teacher_Online_Mobile = 0

            ' Only row 0 is read, and these rows are replaced by the next OpenSV2, so the
            ' alternative value, the option and the person ID are all taken from this result
            ' before the SMS query is opened.
            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & person_id & ";")
            If Len(CStr(DB_Family_View_Single2.ViewSV2("Alternative_Mobile", 0))) > 0 Then
                Find_If_Missing_Teacher_Online_Mobile = 0
                Exit Function
            End If

            Dim Option1 As Integer
            ' CInt throws on a value it cannot convert, which sends control to the Catch and
            ' returns -1 instead of reaching the fallback branch.
            Option1 = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Option", 0))

            Dim tmp_person_id As Integer
            ' A positive option reads the column that option selects; zero or a negative value
            ' uses the fixed fallback pair in the Else branch.
            If Option1 > 0 Then
                tmp_person_id = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Person_ID", 0))
                ' A positive Contact_Mobile_Person_ID redirects the lookup to that person's row; 0
                ' or below keeps the teacher's own person_id.
                If tmp_person_id > 0 Then
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_Id]=" & tmp_person_id & ";")
                Else
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_Id]=" & person_id & ";")
                End If

                ' MaxRowSV2 at -1 or below is treated as no row returned, so the number counts as
                ' missing.
                If MaxRowSV2 <= -1 Then
                    GoTo ToStage
                End If

                ' i is never changed, so only the first row of the query is checked even when
                ' several come back.
                Dim i As Integer = 0
                ' Codes: 1 reads Family_Mobile, 2 reads Phone, 3 reads Mobile_Phone, and any other
                ' positive code is missing. A matched code whose column is empty also falls out of
                ' the Select to ToStage. Example: option 3, person ID 0 and an empty Mobile_Phone
                ' give -1 even if Family_Mobile is filled, because the fallback branch is not
                ' visited.
                Select Case Option1
                    Case 1
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Mobile", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Mobile = 0
                            Exit Function
                        End If
                    Case 2
                        If Len(DB_Family_View_Single2.ViewSV2("Phone", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Mobile = 0
                            Exit Function
                        End If
                    Case 3
                        If Len(DB_Family_View_Single2.ViewSV2("Mobile_Phone", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Mobile = 0
                            Exit Function
                        End If
                    Case Else
                        GoTo ToStage
                End Select
            Else
                ' Fallback with no option: Mobile_Phone is preferred, and Family_Mobile is tried
                ' only when it is empty; with no row, control drops to ToStage.
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_id]=" & person_id & ";")
                If MaxRowSV2 > -1 Then
                    If Len(DB_Family_View_Single2.ViewSV2("Mobile_Phone", 0)) > 0 Then
                        Find_If_Missing_Teacher_Online_Mobile = 0
                        Exit Function
                    Else
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Mobile", 0)) > 0 Then
                            Find_If_Missing_Teacher_Online_Mobile = 0
                            Exit Function
                        End If
                    End If
                End If
            End If

' Reached by the GoTo jumps and by every branch that finds nothing, making -1 the default result.
ToStage:
            Find_If_Missing_Teacher_Online_Mobile = -1
        Catch ex As Exception
            ' The failure is logged through err with this function's own label and reported as -1,
            ' the same result as missing data.
            Call err("Find if Sms exists1", ex, "", 0)
            Find_If_Missing_Teacher_Online_Mobile = -1
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the mobile check, but on Alternative_Email, Contact_Email_Option and
    ''' Qry_Email_Main_Menu_Group.
    ''' </summary>
    Public Function Find_If_Missing_Teacher_Online_Email(person_id As Integer) As Integer
        'ایمیل برای معلم ها
        Try
            Find_If_Missing_Teacher_Online_Email = 0

            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & person_id & ";")
            If Len(CStr(DB_Family_View_Single2.ViewSV2("Alternative_Email", 0))) > 0 Then
                Find_If_Missing_Teacher_Online_Email = 0
                Exit Function
            End If

            Dim Option1 As Integer
            Option1 = CInt(DB_Family_View_Single2.ViewSV2("Contact_Email_Option", 0))

            Dim tmp_person_id As Integer
            If Option1 > 0 Then
                ' The redirect person comes from Contact_Mobile_Person_ID, the column the mobile
                ' check also reads, so mobile and email lookups are redirected to the same person.
                tmp_person_id = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Person_ID", 0))
                If tmp_person_id > 0 Then
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_Id]=" & tmp_person_id & ";")
                Else
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_Id]=" & person_id & ";")
                End If
                If MaxRowSV2 <= -1 Then
                    GoTo ToStage
                End If

                Dim i As Integer = 0
                ' Email codes: 1 reads Family_Email, 3 reads Personal_Email, 4 reads
                ' Business_email. Code 2 has no case and, like any other unlisted value, gives -1.
                Select Case Option1
                    Case 1
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Email", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Email = 0
                            Exit Function
                        End If
                    Case 3
                        If Len(DB_Family_View_Single2.ViewSV2("Personal_Email", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Email = 0
                            Exit Function
                        End If
                    Case 4
                        If Len(DB_Family_View_Single2.ViewSV2("Business_email", i)) > 0 Then
                            Find_If_Missing_Teacher_Online_Email = 0
                            Exit Function
                        End If
                    Case Else
                        GoTo ToStage
                End Select
            Else
                ' Fallback order for email: Personal_Email first, then Family_Email only when the
                ' first is empty.
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_id]=" & person_id & ";")
                If MaxRowSV2 > -1 Then
                    If Len(DB_Family_View_Single2.ViewSV2("Personal_Email", 0)) > 0 Then
                        Find_If_Missing_Teacher_Online_Email = 0
                        Exit Function
                    Else
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Email", 0)) > 0 Then
                            Find_If_Missing_Teacher_Online_Email = 0
                            Exit Function
                        End If
                    End If
                End If
            End If

ToStage:
            Find_If_Missing_Teacher_Online_Email = -1
        Catch ex As Exception
            Call err("Find if email exists1", ex, "", 0)
            Find_If_Missing_Teacher_Online_Email = -1
        End Try
    End Function


    ''' <summary>
    ''' Same logic as the teacher mobile check, but the starting row comes from
    ''' tbl_Sign_parent_online; the redirect, the option codes and the fallback order are identical.
    ''' </summary>
    Public Function Find_If_Missing_Pickup_Online_Mobile(person_id As Integer) As Integer
        'تلفن همراه برای دفتر صدور کارت
        ' پرسنل شاغل در مرکز
        Try
            Find_If_Missing_Pickup_Online_Mobile = 0

            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_parent_online] Where [person_id]=" & person_id & ";")
            If Len(CStr(DB_Family_View_Single2.ViewSV2("Alternative_Mobile", 0))) > 0 Then
                Find_If_Missing_Pickup_Online_Mobile = 0
                Exit Function
            End If


            Dim Option1 As Integer

            Option1 = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Option", 0))

            Dim tmp_person_id As Integer
            If Option1 > 0 Then
                tmp_person_id = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Person_ID", 0))
                If tmp_person_id > 0 Then
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_Id]=" & tmp_person_id & ";")
                Else
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_Id]=" & person_id & ";")
                End If
                If MaxRowSV2 <= -1 Then
                    GoTo ToStage
                End If

                Dim i As Integer = 0
                ' Option codes match the teacher mobile check: 1, 2 and 3 select Family_Mobile,
                ' Phone and Mobile_Phone, and any other positive code gives -1.
                Select Case Option1
                    Case 1
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Mobile", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Mobile = 0
                            Exit Function
                        End If
                    Case 2
                        If Len(DB_Family_View_Single2.ViewSV2("Phone", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Mobile = 0
                            Exit Function
                        End If
                    Case 3
                        If Len(DB_Family_View_Single2.ViewSV2("Mobile_Phone", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Mobile = 0
                            Exit Function
                        End If
                    Case Else
                        GoTo ToStage
                End Select
            Else
                ' Without an option, the pickup person's own row is used even when
                ' Contact_Mobile_Person_ID is set, because that field is read only in the
                ' positive-option branch.
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_id]=" & person_id & ";")
                If MaxRowSV2 > -1 Then
                    If Len(DB_Family_View_Single2.ViewSV2("Mobile_Phone", 0)) > 0 Then
                        Find_If_Missing_Pickup_Online_Mobile = 0
                        Exit Function
                    Else
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Mobile", 0)) > 0 Then
                            Find_If_Missing_Pickup_Online_Mobile = 0
                            Exit Function
                        End If
                    End If
                End If
            End If

ToStage:
            Find_If_Missing_Pickup_Online_Mobile = -1
        Catch ex As Exception
            ' The label differs from the teacher version, so a logged failure can be traced to the
            ' pickup mobile check.
            Call err("Find if Sms exists2", ex, "", 0)
            Find_If_Missing_Pickup_Online_Mobile = -1
        End Try
    End Function

    ''' <summary>
    ''' Pickup counterpart of the teacher email check, starting from the tbl_Sign_Parent_online row
    ''' for the same person_id.
    ''' </summary>
    Public Function Find_If_Missing_Pickup_Online_Email(person_id As Integer) As Integer
        'ایمیل برای دفتر صدور کارت
        Try
            Find_If_Missing_Pickup_Online_Email = 0

            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_Parent_online] Where [person_id]=" & person_id & ";")
            If Len(CStr(DB_Family_View_Single2.ViewSV2("Alternative_Email", 0))) > 0 Then
                Find_If_Missing_Pickup_Online_Email = 0
                Exit Function
            End If


            Dim Option1 As Integer

            Option1 = CInt(DB_Family_View_Single2.ViewSV2("Contact_Email_Option", 0))

            Dim tmp_person_id As Integer
            If Option1 > 0 Then
                ' As in the teacher email check, the redirect reuses Contact_Mobile_Person_ID.
                tmp_person_id = CInt(DB_Family_View_Single2.ViewSV2("Contact_Mobile_Person_ID", 0))
                If tmp_person_id > 0 Then
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_Id]=" & tmp_person_id & ";")
                Else
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_Id]=" & person_id & ";")
                End If
                If MaxRowSV2 <= -1 Then
                    GoTo ToStage
                End If

                Dim i As Integer = 0
                ' Code 2 again has no case and leads to -1, as does a selected column that is
                ' empty.
                Select Case Option1
                    Case 1
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Email", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Email = 0
                            Exit Function
                        End If
                    Case 3
                        If Len(DB_Family_View_Single2.ViewSV2("Personal_Email", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Email = 0
                            Exit Function
                        End If
                    Case 4
                        If Len(DB_Family_View_Single2.ViewSV2("Business_email", i)) > 0 Then
                            Find_If_Missing_Pickup_Online_Email = 0
                            Exit Function
                        End If
                    Case Else
                        GoTo ToStage
                End Select
            Else
                ' With no option the person's own row is checked, Personal_Email before
                ' Family_Email; no row gives -1.
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_id]=" & person_id & ";")
                If MaxRowSV2 > -1 Then
                    If Len(DB_Family_View_Single2.ViewSV2("Personal_Email", 0)) > 0 Then
                        Find_If_Missing_Pickup_Online_Email = 0
                        Exit Function
                    Else
                        If Len(DB_Family_View_Single2.ViewSV2("Family_Email", 0)) > 0 Then
                            Find_If_Missing_Pickup_Online_Email = 0
                            Exit Function
                        End If
                    End If
                End If
            End If

ToStage:
            Find_If_Missing_Pickup_Online_Email = -1
        Catch ex As Exception
            Call err("Find if email exists2", ex, "", 0)
            Find_If_Missing_Pickup_Online_Email = -1
        End Try
    End Function


    ''' <summary>
    ''' Offline records are keyed by student_id and have a single mobile column, with no option,
    ''' redirect or fallback: a non-empty value gives 0, otherwise -1.
    ''' </summary>
    Public Function Find_If_Missing_Pickup_Offline_Mobile(student_id As Integer) As Integer
        'تلفن همراه برای دفتر صدور کارت
        ' تحصیلی
        Try
            Find_If_Missing_Pickup_Offline_Mobile = 0


            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_parent_offline] Where [student_id]=" & student_id & ";")
            ' Any exception from this read or from the CStr conversion is caught below and yields
            ' -1.
            If Len(CStr(DB_Family_View_Single2.ViewSV2("mobile", 0))) > 0 Then
                Find_If_Missing_Pickup_Offline_Mobile = 0
                Exit Function
            End If

            ' Reached only when the mobile column holds empty text.
            Find_If_Missing_Pickup_Offline_Mobile = -1

        Catch ex As Exception
            Call err("Find if Sms exists3", ex, "", 0)
            Find_If_Missing_Pickup_Offline_Mobile = -1
        End Try
    End Function

    ''' <summary>
    ''' Email counterpart of the offline mobile check, reading the email column of the student's
    ''' tbl_Sign_parent_offline row.
    ''' </summary>
    Public Function Find_If_Missing_Pickup_Offline_Email(student_id As Integer) As Integer
        'Eimal برای دفتر صدور کارت
        ' تحصیلی
        Try
            Find_If_Missing_Pickup_Offline_Email = 0


            DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Sign_parent_offline] Where [student_id]=" & student_id & ";")
            If Len(CStr(DB_Family_View_Single2.ViewSV2("email", 0))) > 0 Then
                Find_If_Missing_Pickup_Offline_Email = 0
                Exit Function
            End If

            ' Empty email text means missing; as in every function here, 0 and -1 are the only
            ' results returned.
            Find_If_Missing_Pickup_Offline_Email = -1
        Catch ex As Exception
            Call err("Find if email exists3", ex, "", 0)
            Find_If_Missing_Pickup_Offline_Email = -1
        End Try
    End Function
End Module
