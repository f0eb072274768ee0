''' <summary>
''' Builds and opens the record sets the sign-in screens list: online and offline students,
''' teachers, sign-in/out entries and pickup students. Each loader reads the shared
''' Startup_Shutdown.Sign_Department_Id and Startup_Shutdown.Sign_Class_Filter and turns them into a
''' WHERE clause. It then opens either a filtered SELECT over a saved query or that saved query by
''' name. Results land in the shared views DB_Family_View_Single, Single2, Single3 or Single6, so a
''' later loader that opens the same view replaces what an earlier one loaded. Where a routine fills
''' two views, the order of its calls decides which set each view holds on return.
''' </summary>
Module New_Department_Module

    ''' <summary>
    ''' Returns 0 without touching any view when a date filter string is given or Load_Option is 2.
    ''' Every other path opens at least DB_Family_View_Single and returns -1.
    ''' </summary>
    Public Function Load_Students_Online_Records(Sign_loading_Date_Filter As String, Load_Option As Integer) As Integer
        If (Len(Sign_loading_Date_Filter) > 0) Then Return 0
        If Load_Option = 2 Then Return 0
        ' Load_Option= 4  use table then return true
        If Load_Option = 4 Or Load_Option = 5 Then
            ' Options 4 and 5 skip all department and class filtering and load the unfiltered
            ' student query. Option 4 also fills DB_Family_View_Single6 with the class links.
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_Online_Students")
            If Load_Option = 4 Then
                Call DB_Family_View_Single6.OpenSV6("Qry_Sign_Load_Link_Class1")
            End If
            Return -1
        End If


        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim date_extra_phrase As String = ""
        ' Starts at 0, the Integer default, and becomes -1 once a condition has been placed first
        ' in the WHERE clause, so later conditions know to prefix themselves with AND.
        Dim first_phrase_found As Integer

        ' A department id of -1 or below means no department filter.
        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            ' With Sign_Department_Id = 3 this gives " Department_ID=3"; the leading space keeps
            ' it apart from the "Where" it is appended to.
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        ' Sign_Class_Filter is appended as it stands, so it must already be a complete condition.
        ' With no department filter a class filter C becomes the whole clause; with department 3
        ' the clause becomes " Department_ID=3 AND C".
        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
                first_phrase_found = -1
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If

        If Len(Sign_loading_Date_Filter) > 0 Then
            If first_phrase_found = 0 Then
                date_extra_phrase = Sign_loading_Date_Filter
            Else
                date_extra_phrase = " AND " & Sign_loading_Date_Filter
            End If
        End If


        ' Any non-empty phrase means a WHERE clause is built. The pieces are joined in the order
        ' department, class, date, which is the order in which each one's AND prefix was decided
        ' above.
        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Or Len(date_extra_phrase) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & date_extra_phrase & ";")
            Return -1
        End If

        ' With no filters the saved query is opened by name instead of through a SELECT.
        Call DB_Family_View_Single.OpenSV("Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class")
        Return -1

    End Function

    ''' <summary>
    ''' Options 2 and 3 bypass filtering and load the full teacher query, and option 2 also fills
    ''' DB_Family_View_Single6 with teacher links. Any other value loads the class-linked teacher
    ''' query filtered by department and class. Every path returns -1.
    ''' </summary>
    Public Function Load_Teachers_Online_Records(Load_Option As Integer) As Integer
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Load_Option = 2 Then
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load")
            Call DB_Family_View_Single6.OpenSV6("Qry_Sign_Load_Teacher_Link")
            Return -1
        End If

        If Load_Option = 3 Then
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load")
            Return -1
        End If

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If

        ' Only two conditions can occur here, so the class condition does not need to mark itself
        ' as first.
        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If

        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Teacher_Load_With_Class] Where " & department_extra_phrase & class_extra_phrase & ";")
            Return -1
        End If

        Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load_With_Class")
        Return -1

    End Function

    ''' <summary>
    ''' Unlike the online loader, this one uses the date filter and has no early exit for option 2.
    ''' Options 4 and 5 read the offline student table directly, and any other value builds a
    ''' filtered query over the offline view.
    ''' </summary>
    Public Function Load_Students_Offline_Records(Sign_loading_Date_Filter As String, Load_Option As Integer) As Integer
        ' ' Load_Option= 4  use table then return true

        If Load_Option = 4 Or Load_Option = 5 Then
            ' Option 4 also loads the second class-link query into DB_Family_View_Single6; option
            ' 5 fills only DB_Family_View_Single.
            Call DB_Family_View_Single.OpenSV("Tbl_Sign_Student_Offline")
            If Load_Option = 4 Then
                Call DB_Family_View_Single6.OpenSV6("Qry_Sign_Load_Link_Class2")
            End If
            Return -1
        End If


        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim date_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
                ' When the class condition comes first, it sets the flag so the date condition
                ' that follows is joined with AND.
                first_phrase_found = -1
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If

        ' Traced: no department, class filter C and date filter D give "C AND D". No department
        ' and no class give just "D". Department 3 alone gives " Department_ID=3 AND D".
        If Len(Sign_loading_Date_Filter) > 0 Then
            If first_phrase_found = 0 Then
                date_extra_phrase = Sign_loading_Date_Filter
            Else
                date_extra_phrase = " AND " & Sign_loading_Date_Filter
            End If
        End If


        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Or Len(date_extra_phrase) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & date_extra_phrase & ";")
            Return -1
        End If

        Call DB_Family_View_Single.OpenSV("Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class")
        Return -1

    End Function

    ''' <summary>
    ''' Loads the class link table into DB_Family_View_Single2 first, then loads the online
    ''' students, filtered by department and class, into DB_Family_View_Single. Both views are
    ''' replaced on every call.
    ''' </summary>
    Public Sub Load_Students_Online_Records2()
        Call DB_Family_View_Single2.OpenSV2("tbl_Sign_Link_Class1")
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If


        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OnLine_Students_with_Class] Where " & department_extra_phrase & class_extra_phrase & ";")

        Else
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OnLine_Students_with_Class")
        End If


    End Sub

    ''' <summary>
    ''' Overload of the teacher loader that picks the sort from the radio button. When Name_Sort is
    ''' checked it uses the name-sorted SMS/email teacher query, otherwise the class-sorted one, and
    ''' each is filtered by department and class like the other loaders.
    ''' </summary>
    Public Sub Load_Teachers_Online_Records(Name_Sort As System.Windows.Forms.RadioButton)
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If
        If Name_Sort.Checked Then
            If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then

                Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Teacher_Load_Sms_Email_Name_Sort] Where " & department_extra_phrase & class_extra_phrase & ";")

            Else
                Call DB_Family_View_Single.OpenSV("Qry_Sign_Class_Teacher_Load_Sms_Email_Name_Sort")
            End If
        Else
            If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then

                Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_Teacher_Load_Sms_Email_Class_Sort] Where " & department_extra_phrase & class_extra_phrase & ";")

            Else
                Call DB_Family_View_Single.OpenSV("Qry_Sign_Class_Teacher_Load_Sms_Email_Class_Sort")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Offline counterpart of Load_Students_Online_Records2. It reads the second class link table
    ''' into DB_Family_View_Single2 and always returns -1.
    ''' </summary>
    Public Function Load_Students_Offline_Records2() As Integer
        Call DB_Family_View_Single2.OpenSV2("tbl_Sign_Link_Class2")
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If


        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OffLine_Students_with_Class] Where " & department_extra_phrase & class_extra_phrase & ";")
        Else
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OffLine_Students_with_Class")
        End If
        Return -1

    End Function

    ''' <summary>
    ''' Loads the online student list into DB_Family_View_Single and the given date's sign-in/out
    ''' entries into DB_Family_View_Single2. The same department and class conditions apply to both,
    ''' so the two sets cover the same students.
    ''' </summary>
    Public Sub Load_Students_Sign_IN_Out_Online_Records(Sign_in_Out_Date_id As Integer)

        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If


        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OnLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & ";")
            ' The date condition is appended with " And", which needs at least one other condition
            ' in front of it; the else branch covers the no-filter case by making Sign_Date_Id the
            ' only condition. Example: department 3, no class and date id 12 give "Where
            ' Department_ID=3 And Sign_Date_Id= 12;".
            Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Load_Online_In_Out] Where " & department_extra_phrase & class_extra_phrase & " And Sign_Date_Id= " & Sign_in_Out_Date_id & ";")
        Else
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OnLine_Students_With_Class")
            Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Load_Online_In_Out] Where Sign_Date_Id= " & Sign_in_Out_Date_id & ";")

        End If

    End Sub

    ''' <summary>
    ''' Offline mirror of the sign-in/out loader, using the offline student and offline in/out
    ''' queries.
    ''' </summary>
    Public Sub Load_Students_Sign_IN_Out_Offline_Records(Sign_in_Out_Date_id As Integer)
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If

        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Load_OffLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & ";")
            Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Load_Offline_In_Out] Where " & department_extra_phrase & class_extra_phrase & " And Sign_Date_Id= " & Sign_in_Out_Date_id & ";")

        Else
            Call DB_Family_View_Single.OpenSV("Qry_Sign_Load_OffLine_Students_With_Class")
            Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Sign_Load_Offline_In_Out] Where Sign_Date_Id= " & Sign_in_Out_Date_id & ";")

        End If

    End Sub

    ''' <summary>
    ''' Loads the online pickup list into DB_Family_View_Single6 rather than DB_Family_View_Single,
    ''' so the main student view is left as it was.
    ''' </summary>
    Public Sub Load_Pickup_Students_Online_Records()

        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer


        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If

        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
                first_phrase_found = -1

            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If


        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then
            Call DB_Family_View_Single6.OpenSV6("SELECT * FROM [Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & ";")

        Else
            Call DB_Family_View_Single6.OpenSV6("Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class")

        End If

    End Sub

    ''' <summary>
    ''' Loads the offline pickup list into DB_Family_View_Single3, using the same filter rules as
    ''' the online pickup loader.
    ''' </summary>
    Public Sub Load_Pickup_Students_Offline_Records()
        Dim department_extra_phrase As String = ""
        Dim class_extra_phrase As String = ""
        Dim first_phrase_found As Integer

        If Startup_Shutdown.Sign_Department_Id > -1 Then
            first_phrase_found = -1
            department_extra_phrase = " Department_ID=" & Startup_Shutdown.Sign_Department_Id
        Else
            department_extra_phrase = ""
        End If


        If Len(Startup_Shutdown.Sign_Class_Filter) > 0 Then
            If first_phrase_found = 0 Then
                class_extra_phrase = Startup_Shutdown.Sign_Class_Filter
            Else
                class_extra_phrase = " AND " & Startup_Shutdown.Sign_Class_Filter
            End If
        End If

        If Len(class_extra_phrase) > 0 Or Len(department_extra_phrase) > 0 Then
            Call DB_Family_View_Single3.OpenSV3("SELECT * FROM [Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class] Where " & department_extra_phrase & class_extra_phrase & ";")
        Else
            Call DB_Family_View_Single3.OpenSV3("Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class")

        End If

    End Sub
End Module
