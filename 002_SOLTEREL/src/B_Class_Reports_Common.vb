''' <summary>
''' Builds the text fragments that reports print about students, teachers and pickup people: titles,
''' contact lines, alerts, notes, addresses, class names and student lists. Most functions take a
''' row index pos into Master_Table, read its Mode and id columns, then look up the first matching
''' row in one of the DtsetMV0 tables, choosing the table by whether Mode is 1. Functions with an
''' optional sw argument read mode and ids from the Class_portrait_* globals instead when sw is not
''' 0. The global pass flags decide which parts are included, each part only when its flag is -1.
''' Class name lookups read Global_listbox, so Load_Report_Class_List must run before them or class
''' names come out empty.
''' </summary>
Module B_Class_Reports_Common
    ''' <summary>
    ''' Gives back the trimmed notes, or an empty string when a short value holds nothing printable.
    ''' Trim only strips spaces, so tabs or other control characters can survive it; such values are
    ''' treated as empty.
    ''' </summary>
    Public Function Class_Notes_Test(ByVal Notes As String) As String
        Notes = Trim(Notes)
        ' Only values under 10 characters are scanned; longer ones are returned trimmed without
        ' any check. For example "  ab " trims to "ab", and 'a' (code 97) is above 32, so "ab" is
        ' returned.
        If Len(Notes) < 10 Then
            For i = 1 To Len(Notes)
                ' Any character with a code above 32 makes the value count as real text. If none
                ' is found, for example a value of only tab characters, the loop ends and the
                ' empty string below is returned.
                If Asc(Mid(Notes, i, 1)) > 32 Then
                    Return (Notes)
                End If
            Next i
            Return ("")
        Else
            Return (Notes)
        End If
    End Function
    ''' <summary>
    ''' Returns -1 when no tagging filter is active (Class_Room_Tagging_filter is 0), so every id
    ''' passes, or when id_To_Find matches an id stored in Global2_listbox. Returns 0 only when the
    ''' filter is on and the id is absent.
    ''' </summary>
    Public Function Class_Room_Tagging_filter_find(ByVal id_To_Find As Integer) As Integer
        '
        ' Returns 0 if it is not in the list
        '        -1 if it is in the list
        '
        If Class_Room_Tagging_filter = 0 Then Return (-1)
        Dim id As Integer
        ' Linear scan that stops at the first match; an empty Global2_listbox with the filter on
        ' gives 0 for every id.
        For i = 0 To Global2_listbox.Items.Count - 1
            id = ListItemD(Global2_listbox, i)
            If id_To_Find = id Then
                Return (-1)
            End If
        Next i
        Return (0)
    End Function

    ''' <summary>
    ''' Joins the pickup person's contact parts in fixed order: mobile, email, phone, P.I.N., added
    ''' date. Each part is prefixed with " \ ", so a non-empty result always starts with " \ " and
    ''' no parts gives "".
    ''' </summary>
    Public Function Pickup_Details_Report_Contact_Details(ByVal pos As Integer) As String
        Dim Mobile, Email, temp, PIN_Text, Salutation, Temp2 As String
        Mobile = ""
        Email = ""
        temp = ""
        PIN_Text = ""
        Salutation = ""
        Temp2 = ""

        Dim mode, Adult_ID, Person_Id, surname_id As Integer
        ' Val turns a missing or non-numeric id into 0; Str adds a leading space, so the filters
        ' below read like "adult_id= 12".
        mode = Master_Table.Rows(pos).Item("Mode")
        Adult_ID = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        surname_id = Val(Master_Table.Rows(pos).Item("surname_Id"))

        ' The helper fills Mobile by reference and receives the row's mode as its fourth argument;
        ' Mobile stays "" when the flag is off.
        If pass3 = -1 Then
            Find_Current_Mobile_Number(Mobile, Adult_ID, Person_Id, mode)
        End If
        If pass4 = -1 Then
            Find_Current_Email_Address(Email, Adult_ID, Person_Id, mode)
        End If

        Dim Rows
        If mode = 1 Then
            If pass14 = -1 Then
                'phone                ' Only in Family structure for Pickups
                Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surname_id))
                If Rows.length > 0 Then Salutation = Vrow(Rows(0).Item("phone"))
            End If
            If pass10 = -1 Then
                'pin                  ' Only in Family structure for Pickups
                Rows = DtsetMV0.Tables("P").Select("adult_id=" & Str(Adult_ID))
                If Rows.length > 0 Then
                    If Len(Vrow(Rows(0).Item("PIN"))) > 0 Then
                        PIN_Text = "P.I.N. = " & Vrow(Rows(0).Item("PIN"))
                    End If
                End If
            End If
        Else
            If pass14 = -1 Or pass18 = -1 Then
                'phone    'added             ' Only in Individual structure for Pickups   added in 9.031p
                Rows = DtsetMV0.Tables("I").Select("adult_id=" & Str(Adult_ID))
                If Rows.length > 0 Then
                    If pass14 = -1 Then Salutation = Vrow(Rows(0).Item("phone"))
                    If pass18 = -1 Then Temp2 = "Added:" & Date_Short_Time(Vrow(Rows(0).Item("added")))
                End If
            End If
            If pass10 = -1 Then
                'pin                  ' Only in Individual structure for Pickups
                Rows = DtsetMV0.Tables("I").Select("adult_id=" & Str(Adult_ID))
                If Rows.length > 0 Then
                    If Len(Vrow(Rows(0).Item("PIN"))) > 0 Then
                        PIN_Text = "P.I.N. = " & Vrow(Rows(0).Item("PIN"))
                    End If
                End If
            End If
        End If

        ' Example: mobile "0400" and PIN "12" only gives " \ 0400 \ P.I.N. = 12".
        If Len(Mobile) > 0 Then
            temp = " \ " & Mobile
        End If

        If Len(Email) > 0 Then
            temp = temp & " \ " & Email
        End If
        If Len(Salutation) > 0 Then
            temp = temp & " \ " & Salutation
        End If
        If Len(PIN_Text) > 0 Then
            temp = temp & " \ " & PIN_Text
        End If
        If Len(Temp2) > 0 Then
            temp = temp & " \ " & Temp2
        End If
        Return (temp)
    End Function
    ''' <summary>
    ''' Returns the title through tit with a trailing space so callers can put it straight before a
    ''' name; tit is "" when table C has no row for the person or the title is blank.
    ''' </summary>
    Public Sub Teacher_Details_Report_title(ByVal pos As Integer, ByRef tit As String)
        tit = ""
        Dim person_id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Dim Rows = DtsetMV0.Tables("C").Select("person_id=" & Str(person_id))
        If Rows.length > 0 Then
            tit = Vrow(Rows(0).Item("Title"))
            If Len(tit) > 0 Then
                tit = tit & " "
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same layout as the pickup version but with only mobile, email and phone: each present part
    ''' adds " \ " then the value, in that order.
    ''' </summary>
    Public Function Teacher_Details_Report_Contact_Details(ByVal pos As Integer) As String
        '

        Dim Mobile, Email, temp, salutation As String
        Mobile = ""
        Email = ""
        temp = ""
        salutation = ""

        Dim Teacher_Id, Person_Id, surname_Id As Integer
        Teacher_Id = Val(Master_Table.Rows(pos).Item("Teacher_Id"))
        Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        surname_Id = Val(Master_Table.Rows(pos).Item("surname_Id"))

        If pass3 = -1 Then
            ' Mode is fixed at 1 for teachers when asking for the mobile and email.
            Find_Current_Mobile_Number(Mobile, Teacher_Id, Person_Id, 1)
        End If
        If pass4 = -1 Then
            Find_Current_Email_Address(Email, Teacher_Id, Person_Id, 1)
        End If

        If pass14 = -1 Then
            'phone
            Dim Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surname_Id))
            If Rows.length > 0 Then
                salutation = Vrow(Rows(0).Item("phone"))
            End If
        End If
        If Len(Mobile) > 0 Then
            temp = " \ " & Mobile
        End If
        If Len(Email) > 0 Then
            temp = temp & " \ " & Email
        End If
        If Len(salutation) > 0 Then
            temp = temp & " \ " & salutation
        End If
        Return (temp)
    End Function
    Public Sub Find_Pickup_Report_Title(ByVal pos As Integer, ByRef Tit As String)
        Tit = ""
        Dim mode, Adult_ID, Person_Id As Integer
        mode = Master_Table.Rows(pos).Item("Mode")
        Adult_ID = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))

        If mode = 1 Then
            Dim Rows = DtsetMV0.Tables("C").Select("person_id=" & Str(Person_Id))
            If Rows.length > 0 Then
                Tit = Vrow(Rows(0).Item("Title"))
                If Len(Tit) > 0 Then
                    Tit = Tit & " "
                End If
            End If
        Else 'individual
            Dim Rows = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_ID))
            If Rows.length > 0 Then
                Tit = Vrow(Rows(0).Item("Title"))
                If Len(Tit) > 0 Then
                    Tit = Tit & " "
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the student's title plus a space, or "". Mode 1 reads table C by person_id; other
    ''' modes read table B by Student_id.
    ''' </summary>
    Public Function Student_Details_Title(ByVal pos As Integer) As String
        '
        ' Used for the data screen
        '
        Dim mode, Student_Id, Person_Id, Surname_Id As Integer
        mode = Master_Table.Rows(pos).Item("Mode")
        Student_Id = Val(Master_Table.Rows(pos).Item("Student_Id"))
        Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Surname_Id = Val(Master_Table.Rows(pos).Item("Surname_Id"))
        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("C").Select("person_id=" & Str(Person_Id))
            ' Both a missing row and a blank title jump to the shared empty return at the end.
            If Rows.length <= 0 Then GoTo ignore
            Dim temp As String = Vrow(Rows(0).Item("Title"))
            If Len(temp) <= 0 Then GoTo ignore
            Return (temp & " ")
        Else
            Rows = DtsetMV0.Tables("B").Select("Student_id=" & Str(Student_Id))
            If Rows.length > 0 Then
                Dim temp As String = Vrow(Rows(0).Item("Title"))
                If Len(temp) > 0 Then
                    Return (temp & " ")
                End If
            End If
        End If
ignore:
        Return ("")

    End Function

    ''' <summary>
    ''' Same lookup as Student_Details_Title but driven by the Class_portrait_mode,
    ''' Class_portrait_Student and Class_portrait_Person globals instead of a Master_Table row, so
    ''' those must be set before calling.
    ''' </summary>
    Public Function Student_Details_Title_report() As String
        '
        Dim mode, Student_Id, Person_Id As Integer
        mode = Class_portrait_mode
        Student_Id = Class_portrait_Student
        Person_Id = Class_portrait_Person
        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("C").Select("person_id=" & Str(Person_Id))
            If Rows.length <= 0 Then GoTo ignore
            Dim temp As String = Vrow(Rows(0).Item("Title"))
            If Len(temp) <= 0 Then GoTo ignore
            Return (temp & " ")
        Else
            Rows = DtsetMV0.Tables("B").Select("Student_id=" & Str(Student_Id))
            If Rows.length > 0 Then
                Dim temp As String = Vrow(Rows(0).Item("Title"))
                If Len(temp) > 0 Then
                    Return (temp & " ")
                End If
            End If
        End If
ignore:
        Return ("")

    End Function

    ''' <summary>
    ''' Returns a " \ "-joined line in order birth date, mobile, email, phone, added date, and sets
    ''' Tit to the title plus a space when pass25 is -1. Tit is cleared first, so callers get ""
    ''' when the title is off or missing.
    ''' </summary>
    Public Function Student_Details_Report_Contact_Details(ByVal pos As Integer, ByRef Tit As String) As String
        '
        Dim Mobile, Email, Salutation, temp, Age, DOB As String

        ' added in 15.007d   "," to seperate fields
        Dim mode, Student_Id, Person_Id, surname_Id As Integer
        mode = Master_Table.Rows(pos).Item("Mode")
        Student_Id = Val(Master_Table.Rows(pos).Item("Student_Id"))
        Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        surname_Id = Val(Master_Table.Rows(pos).Item("Surname_Id"))
        Mobile = ""
        Email = ""
        Salutation = ""
        temp = ""
        Age = ""
        DOB = ""
        Tit = ""
        Dim Rows
        If mode = 1 Then
            ' Mode 1 only reads table C when at least one of the four fields it supplies is
            ' wanted. The phone comes separately from table D.
            If pass3 = -1 Or pass4 = -1 Or pass25 = -1 Or pass26 = -1 Then
                Rows = DtsetMV0.Tables("C").Select("person_id=" & Str(Person_Id))
                If Rows.length > 0 Then
                    If pass3 = -1 Then Mobile = Vrow(Rows(0).Item("Mobile_phone"))
                    If pass4 = -1 Then Email = Vrow(Rows(0).Item("Personal_email"))
                    If pass25 = -1 Then
                        Tit = Vrow(Rows(0).Item("Title"))
                        If Len(Tit) > 0 Then
                            Tit = Tit & " "
                        End If
                    End If
                    If pass26 = -1 Then
                        DOB = Date_Short_Time(Vrow(Rows(0).Item("Birthdate")))
                        ' Any "1800" inside the formatted date marks the year as unknown: the last
                        ' four characters are cut off with Left1 and "XXXX" is appended, so
                        ' "01/01/1800" becomes "01/01/XXXX".
                        If InStr(1, DOB, "1800") > 0 Then
                            DOB = Left1(DOB, Len(DOB) - 4) & "XXXX"
                        End If
                    End If
                End If
            End If
            If pass14 = -1 Then
                'phone                ' Only in Family structure for Students
                Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surname_Id))
                If Rows.length > 0 Then
                    Salutation = Vrow(Rows(0).Item("phone"))
                End If
            End If
        Else
            ' Other modes take every field from one table B row found by Student_id, including the
            ' added date that only this branch supplies.
            Rows = DtsetMV0.Tables("B").Select("Student_id=" & Str(Student_Id))
            If Rows.length > 0 Then
                If pass3 = -1 Then Mobile = Vrow(Rows(0).Item("mobile"))
                If pass4 = -1 Then Email = Vrow(Rows(0).Item("Email"))
                If pass14 = -1 Then Salutation = Vrow(Rows(0).Item("phone"))
                If pass18 = -1 Then temp = "Added:" & Date_Short_Time(Vrow(Rows(0).Item("added")))
                If pass25 = -1 Then
                    Tit = Vrow(Rows(0).Item("Title"))
                    If Len(Tit) > 0 Then
                        Tit = Tit & " "
                    End If
                End If
                If pass26 = -1 Then
                    DOB = Date_Short_Time(Vrow(Rows(0).Item("Birthdate")))
                    If InStr(1, DOB, "1800") > 0 Then
                        DOB = Left1(DOB, Len(DOB) - 4) & "XXXX"
                    End If
                End If
            End If
        End If
        ' Example: DOB "02/03/2010" and email "a@b" only gives " \ 02/03/2010 \ a@b". The result
        ' variable is named Age but holds the whole joined line.
        If Len(DOB) > 0 Then
            Age = Age & " \ " & DOB
        End If
        If Len(Mobile) > 0 Then
            Age = Age & " \ " & Mobile
        End If

        If Len(Email) > 0 Then
            Age = Age & " \ " & Email
        End If
        If Len(Salutation) > 0 Then
            Age = Age & " \ " & Salutation
        End If
        If Len(temp) > 0 Then
            Age = Age & " \ " & temp
        End If
        Return (Age)
    End Function

    ''' <summary>
    ''' Lists each medical entry as "medical - notes", or just "medical" when the notes are empty,
    ''' one entry per line. sw 0 reads the Master_Table row; any other sw reads the Class_portrait
    ''' globals.
    ''' </summary>
    Public Function Student_Details_Medical_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        Dim mode, Person_Id As Integer
        Dim Medical, Medical_Notes, temp As String
        If sw = 0 Then
            mode = Master_Table.Rows(pos).Item("Mode")
            Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Else
            mode = Class_portrait_mode
            Person_Id = Class_portrait_Person
        End If

        ' Mode 2 never has medical details and returns "" without any lookup.
        If mode = 2 Then Return ("")    ' for cafes

        temp = ""
        For Each Row In Family_Table_Data("W", "person_id=" & Person_Id)


            ' Entries for which Suppress_medical_check returns true are left out of the list.
            If Suppress_medical_check(Mrow(Row, "medical_id")) Then Continue For
            Medical = Mrow(Row, "medical")
            Medical_Notes = Mrow(Row, "medical_notes")
            If Len(Medical_Notes) > 0 Then
                temp = temp & Medical & " - " & Medical_Notes & Carriage_R
            Else
                temp = temp & Medical & Carriage_R
            End If

        Next Row
        ' Each entry ends with Carriage_R, so exactly one trailing character is dropped to remove
        ' the last separator; an empty list stays "".
        If Len(temp) > 0 Then
            ' Remove the last Carriage_Return
            temp = Left(temp, Len(temp) - 1)
        End If
        Return (temp)
    End Function

    ''' <summary>
    ''' Lists the student's pickup people, or with sw not 0 returns only the first non-empty pickup
    ''' id. Sign_load_Pickup_People fills XList, and columns 1 to 5 of each item are read as adult
    ''' id, person id, surname id, given name and surname.
    ''' </summary>
    Public Function Student_Details_Report_Pickup_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        ' Changed from Person id to Student id on 9.106b
        Dim Student_Id As Integer = Val(Master_Table.Rows(pos).Item("Student_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))

        '
        Dim Temp_Id, phone, email, temp, Given, SurName, tPIN As String
        Temp_Id = ""
        phone = ""
        email = ""
        temp = ""
        Dim Adult_Id, Pickup_Person_Id, Surname_Id As Integer
        Dim XList As New ListBox
        Dim Default_Label As New Label
        Dim return_ As Integer = -1
        ' changed in 16.007
        Sign_load_Pickup_People(Student_Id, mode, XList, Default_Label, return_, True)

        ' get all of the pickup details of the members pickup email and phone.
        return_ = 0
        ' The helpers fill phone, email and Temp_Id by reference, which is why they are reset for
        ' each person before the lookups.
        For index = 0 To XList.Items.Count - 1
            Adult_Id = ListItemD5(XList, 1, index)
            Pickup_Person_Id = ListItemD5(XList, 2, index)
            Surname_Id = ListItemD5(XList, 3, index)
            ' sw 0 builds one line per person, "Given Surname \ phone \ email \ Pickup ID=x", each
            ' ending with Carriage_R; unlike the medical list the trailing separator is kept.
            If sw = 0 Then
                Given = ListItemD5(XList, 4, index)
                SurName = ListItemD5(XList, 5, index)
                phone = ""
                email = ""
                Temp_Id = ""
                temp = temp & Given & " " & SurName
                ' A part is appended only when its helper returns -1.
                If Find_Current_Mobile_Number(phone, Adult_Id, Pickup_Person_Id, Surname_Id) = -1 Then
                    temp = temp & " \ " & phone
                End If
                If Find_Current_Email_Address(email, Adult_Id, Pickup_Person_Id, Surname_Id) = -1 Then
                    temp = temp & " \ " & email
                End If
                If Find_Current_Projector_Id(Temp_Id, Adult_Id, Pickup_Person_Id, mode) = -1 Then
                    temp = temp & " \ Pickup ID=" & Temp_Id
                End If

                ' end of the pickup details of the members pickup phone email and pin
                temp = temp & Carriage_R
            Else
                ' With sw not 0 the first non-empty id ends the search. If none is found, temp was
                ' never filled in this branch, so "" is returned.
                Temp_Id = ""
                If Find_Current_Projector_Id(Temp_Id, Adult_Id, Pickup_Person_Id, mode) = -1 Then
                    If Len(Temp_Id) > 0 Then
                        Return (Temp_Id)
                    End If
                End If
            End If
        Next index
        Return (temp)

    End Function

    ''' <summary>
    ''' Builds alert tags from Master_Table flags that equal 1. sw 0 includes the medical tag; any
    ''' other sw leaves it out. Example: Medical 1 and Custody 1 with sw 0 gives " (Medical Alert)
    ''' (Custody Alert)".
    ''' </summary>
    Public Function Student_Details_Report_Alerts_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        Dim temp As String = ""
        If sw = 0 Then
            If Master_Table.Rows(pos).Item("Medical") = 1 Then temp = " (Medical Alert)"
        End If
        If Master_Table.Rows(pos).Item("Custody") = 1 Then temp = temp & " (Custody Alert)"
        If Master_Table.Rows(pos).Item("Protection") = 1 Then temp = temp & " (Child Protection Order)"
        If Master_Table.Rows(pos).Item("Violence") = 1 Then temp = temp & " (Family Violence Alert)"
        Return (temp)
    End Function
    ''' <summary>
    ''' Same tags, medical always included, but read from the Class_portrait globals: table A by
    ''' student_id in mode 1, table B otherwise. No matching row gives "".
    ''' </summary>
    Public Function Student_Details_Alerts_For_Report() As String
        '
        Dim mode, Student_id As Integer
        Dim Temp As String = ""
        mode = Class_portrait_mode
        Student_id = Class_portrait_Student
        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("A").Select("student_id=" & Str(Student_id))
        Else
            Rows = DtsetMV0.Tables("B").Select("student_id=" & Str(Student_id))
        End If
        If Rows.length > 0 Then
            If Vrow(Rows(0).Item("Medical")) = 1 Then Temp = " (Medical Alert)"
            If Vrow(Rows(0).Item("Custody_Alert")) = 1 Then Temp = Temp & " (Custody Alert)"
            If Vrow(Rows(0).Item("Protection_Order")) = 1 Then Temp = Temp & " (Child Protection Order)"
            If Vrow(Rows(0).Item("Family_Violence")) = 1 Then Temp = Temp & " (Family Violence Alert)"
        End If
        Return (Temp)
    End Function

    ''' <summary>
    ''' Returns the Notes of the first table Q row for the teacher, or "".
    ''' </summary>
    Public Function Teacher_Details_Report_Notes_Details(ByVal pos As Integer) As String
        '
        Dim teacher_id As Integer = Val(Master_Table.Rows(pos).Item("Teacher_Id"))
        Dim Rows = DtsetMV0.Tables("Q").Select("Teacher_id=" & Str(teacher_id))
        If Rows.length > 0 Then
            Return (Vrow(Rows(0).Item("Notes")))
        End If
        Return ("")
    End Function

    ''' <summary>
    ''' Returns the Notes of the first row found by student_id: table A in mode 1, table B
    ''' otherwise. sw picks between the Master_Table row and the Class_portrait globals.
    ''' </summary>
    Public Function Student_Details_Report_Notes_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        Dim mode, Student_Id, Person_Id As Integer
        If sw = 0 Then
            mode = Master_Table.Rows(pos).Item("Mode")
            Student_Id = Val(Master_Table.Rows(pos).Item("Student_Id"))
            Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Else
            mode = Class_portrait_mode
            Person_Id = Class_portrait_Person
            Student_Id = Class_portrait_Student
        End If
        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("A").Select("student_id=" & Str(Student_Id))
            If Rows.length <= 0 Then GoTo ignore
            Return (Vrow(Rows(0).Item("Notes")))
        Else
            Rows = DtsetMV0.Tables("B").Select("student_id=" & Str(Student_Id))
            If Rows.length > 0 Then
                Return (Vrow(Rows(0).Item("Notes")))
            End If
        End If
ignore:
        Return ("")
    End Function
    Public Function Student_Details_Report_Added_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Student_Id As Integer = Val(Master_Table.Rows(pos).Item("Student_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        ' Mode 1 records have no added value here, so "" is returned without a lookup.
        If mode = 1 Then Return ("")

        Dim Rows = DtsetMV0.Tables("B").Select("student_id=" & Str(Student_Id))
        If Rows.length > 0 Then
            ' The raw Added value is returned through Vrow without Date_Short_Time formatting,
            ' unlike the contact lines.
            Return (Vrow(Rows(0).Item("Added")))
        Else
            Return ("")
        End If
    End Function
    Public Function Pickup_Details_Report_Notes_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))

        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("P").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length <= 0 Then GoTo ignore
            Return (Vrow(Rows(0).Item("Notes")))
        Else
            Rows = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length > 0 Then
                Return (Vrow(Rows(0).Item("Notes")))
            End If
        End If
ignore:
        Return ("")
    End Function
    ''' <summary>
    ''' Same table choice as the notes lookup, returning the PIN column; the contact line adds the
    ''' "P.I.N. = " label itself.
    ''' </summary>
    Public Function Pickup_Details_Report_PIN_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))

        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("P").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length <= 0 Then GoTo ignore
            Return (Vrow(Rows(0).Item("PIN")))
        Else
            Rows = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length > 0 Then
                Return (Vrow(Rows(0).Item("PIN")))
            End If
        End If
ignore:
        Return ("")
    End Function

    ''' <summary>
    ''' Only non-mode-1 pickup people have an Added value, read unformatted from table I.
    ''' </summary>
    Public Function Pickup_Details_Report_Added_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        If mode = 1 Then Return ("")

        Dim Rows = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_Id))
        If Rows.length > 0 Then
            Return (Vrow(Rows(0).Item("Added")))
        End If
        Return ("")
    End Function
    ''' <summary>
    ''' Returns the Pickup_ID column from table P (mode 1) or table I (other modes), or "" when the
    ''' adult has no row.
    ''' </summary>
    Public Function Pickup_Details_Report_Projector_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))

        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("P").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length <= 0 Then GoTo ignore
            Return (Vrow(Rows(0).Item("Pickup_ID")))
        Else
            Rows = DtsetMV0.Tables("I").Select("Adult_id=" & Str(Adult_Id))
            If Rows.length > 0 Then
                Return (Vrow(Rows(0).Item("Pickup_ID")))
            End If
        End If
ignore:
        Return ("")
    End Function
    ''' <summary>
    ''' Joins the street line from table D with the suburb and postcode from the table E row whose
    ''' Type is 1, both found by Surname_id.
    ''' </summary>
    Public Function Teachers_Details_Report_Address_Details(ByVal pos As Integer) As String
        '
        Dim teacher_id As Integer = Val(Master_Table.Rows(pos).Item("Teacher_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Dim Surname_Id As Integer = Val(Master_Table.Rows(pos).Item("Surname_Id"))
        Dim teacher_Address, teacher_Address2, temp As String
        teacher_Address = ""
        teacher_Address2 = ""
        temp = ""
        '
        ' Get the family address 
        ' 

        Dim Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(Surname_Id))
        If Rows.length > 0 Then
            teacher_Address = Trim(Vrow(Rows(0).Item("Res_street")) & " " & Vrow(Rows(0).Item("Res_street2")))
        End If
        ' Only rows with Type = 1 are read, and only the first of them.
        Rows = DtsetMV0.Tables("E").Select("Surname_id=" & Str(Surname_Id) & " AND Type = 1")
        If Rows.length > 0 Then
            teacher_Address2 = Trim(Vrow(Rows(0).Item("suburb")) & " " & Vrow(Rows(0).Item("postcode_var")))
        End If
        ' Each half is trimmed and so is the join, so a missing half leaves no stray space: an
        ' empty street with "Town 3000" gives "Town 3000".
        Teachers_Details_Report_Address_Details = Trim(teacher_Address & " " & teacher_Address2)
    End Function
    ''' <summary>
    ''' Returns one address line for the student: mode 1 uses the D/E lookup by surname id, other
    ''' modes use Street, Suburb and Post from table B.
    ''' </summary>
    Public Function Student_Details_Report_Address_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        Dim mode, Student_id, Person_Id, surname_Id As Integer
        Dim Rows
        If sw = 0 Then
            mode = Master_Table.Rows(pos).Item("Mode")
            Student_id = Val(Master_Table.Rows(pos).Item("Student_Id"))
            Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
            surname_Id = Val(Master_Table.Rows(pos).Item("Surname_Id"))
        Else
            mode = Class_portrait_mode
            Person_Id = Class_portrait_Person
            Student_id = Class_portrait_Student
            ' Portrait callers have no Surname_Id, so it is read from table V by person_id. With
            ' no row it stays 0, which usually matches no D or E row and gives "".
            Rows = DtsetMV0.Tables("V").Select("person_id=" & Str(Person_Id))
            If Rows.length > 0 Then
                surname_Id = Vrow(Rows(0).Item("Surname_id"))
            End If

        End If


        Dim Family_Address_1, Family_Address_2, Individual_Address_1, Individual_Address_2, Post As String
        Family_Address_1 = ""
        Family_Address_2 = ""
        Individual_Address_1 = ""
        Individual_Address_2 = ""

        ' Get the family address first
        If mode = 1 Then
            ' Same assembly as the teacher address.
            Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surname_Id))
            If Rows.length > 0 Then
                Family_Address_1 = Trim(Vrow(Rows(0).Item("Res_street")) & " " & Vrow(Rows(0).Item("Res_street2")))
            End If
            Rows = DtsetMV0.Tables("E").Select("Surname_id=" & Str(surname_Id) & " AND Type = 1")
            If Rows.length > 0 Then
                Family_Address_2 = Trim(Vrow(Rows(0).Item("suburb")) & " " & Vrow(Rows(0).Item("postcode_var")))
            End If
            Student_Details_Report_Address_Details = Trim(Family_Address_1 & " " & Family_Address_2)
        Else
            Rows = DtsetMV0.Tables("B").Select("student_id=" & Str(Student_id))
            If Rows.length > 0 Then
                Individual_Address_1 = Vrow(Rows(0).Item("Street"))
                Family_Address_2 = Vrow(Rows(0).Item("Suburb"))
                Post = Vrow(Rows(0).Item("Post"))
                ' Only the outer ends are trimmed, so an empty suburb leaves a double space
                ' inside, e.g. "1 Main St  3000".
                Student_Details_Report_Address_Details = Trim(Individual_Address_1 & " " & Family_Address_2 & " " & Post)
            Else
                Student_Details_Report_Address_Details = ""
            End If
        End If
    End Function
    Public Function Pickup_Details_Report_Address_Details(ByVal pos As Integer) As String
        '
        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Dim surname_Id As Integer = Val(Master_Table.Rows(pos).Item("Surname_Id"))
        Dim Family_Address_1, Family_Address_2, Individual_Address_1, Individual_Address_2, Post As String
        Family_Address_1 = ""
        Family_Address_2 = ""
        Individual_Address_1 = ""
        Individual_Address_2 = ""

        ' Get the family address first
        Dim Rows
        If mode = 1 Then
            Rows = DtsetMV0.Tables("D").Select("Surname_id=" & Str(surname_Id))
            If Rows.length > 0 Then
                Family_Address_1 = Trim(Vrow(Rows(0).Item("Res_street")) & " " & Vrow(Rows(0).Item("Res_street2")))
            End If
            Rows = DtsetMV0.Tables("E").Select("Surname_id=" & Str(surname_Id) & " AND Type = 1")
            If Rows.length > 0 Then
                Family_Address_2 = Trim(Vrow(Rows(0).Item("suburb")) & " " & Vrow(Rows(0).Item("postcode_var")))
            End If
            Return (Trim(Family_Address_1 & " " & Family_Address_2))
        Else
            Rows = DtsetMV0.Tables("I").Select("adult_id=" & Str(Adult_Id))
            If Rows.length > 0 Then
                Individual_Address_1 = Vrow(Rows(0).Item("Street"))
                Family_Address_2 = Vrow(Rows(0).Item("Suburb"))
                Post = Vrow(Rows(0).Item("Post"))
                Return (Trim(Individual_Address_1 & " " & Family_Address_2 & " " & Post))
            Else
                Return ("")
            End If
        End If
    End Function
    ''' <summary>
    ''' Refills Global_listbox with every class from table F (name Class_G, id Class_id) in table
    ''' order. The class-name functions below depend on this list being loaded.
    ''' </summary>
    Public Sub Load_Report_Class_List()
        '
        Global_listbox.Items.Clear()
        Dim Class_G As String
        Dim Class_id As Integer
        For Each Row In DtsetMV0.Tables("F").Select
            Class_G = Mrow(Row, "Class_G")
            Class_id = Mrow(Row, "Class_id")
            ListBuild(Global_listbox, Class_G, Class_id)
        Next Row

    End Sub
    ''' <summary>
    ''' Returns the teacher's class names, joined with ", ", in the order of the table R rows for
    ''' the person.
    ''' </summary>
    Public Function Teacher_Details_Report_Class_Details(ByVal pos As Integer) As String
        '
        Dim Teacher_Id As Integer = Val(Master_Table.Rows(pos).Item("Teacher_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Dim temp As String = ""
        Dim class_id_ As Integer
        For Each Row In DtsetMV0.Tables("R").Select("person_id=" & Str(Person_Id))
            class_id_ = Mrow(Row, "Class_id")
            ' Each class id is matched against Global_listbox and the first match supplies its
            ' name. Ids missing from the list are skipped without a placeholder. Example: ids 3
            ' and 7 named "3A" and "7B" give "3A, 7B".
            For i = 0 To Global_listbox.Items.Count - 1
                If ListItemD(Global_listbox, i) = class_id_ Then
                    ' The first name goes in without a comma; Exit For stops the scan after the
                    ' first match in either case.
                    If Len(temp) = 0 Then
                        temp = temp & ListDesc(Global_listbox, i)
                        Exit For
                    Else
                        temp = temp & ", " & ListDesc(Global_listbox, i)
                        Exit For
                    End If
                    '
                End If
            Next i
        Next Row

        Return (temp)
    End Function
    ''' <summary> Student_Details_Report_Class_Details </summary>
    ''' <param name="pos">Postion on DataTable</param>
    ''' <param name="sw">Optional = 0 From Data Form, 1 From the Class_Portrait_Sub</param>
    ''' <returns></returns>
    ''' <remarks>Full_Details_Report
    ''' Add_a_Record_Person
    ''' Master_Reports_Sub
    ''' </remarks>
    Public Function Student_Details_Report_Class_Details(ByVal pos As Integer, Optional ByVal sw As Integer = 0) As String
        '
        '
        Dim mode, Student_id, Person_Id As Integer
        ' sw 0 takes the ids from the Master_Table row; any other sw uses the Class_portrait
        ' globals, so the same function serves both callers.
        If sw = 0 Then
            mode = Master_Table.Rows(pos).Item("Mode")
            Student_id = Val(Master_Table.Rows(pos).Item("Student_Id"))
            Person_Id = Val(Master_Table.Rows(pos).Item("Person_Id"))
        Else
            mode = Class_portrait_mode
            Person_Id = Class_portrait_Person
            Student_id = Class_portrait_Student
        End If

        Dim temp As String = ""
        Dim class_id_ As Integer
        ' Mode 1 finds the classes in table G by person_id; other modes use table H by Student_id.
        ' Names are resolved through Global_listbox exactly as in the teacher version.
        If mode = 1 Then
            For Each Row In DtsetMV0.Tables("G").Select("person_id=" & Str(Person_Id))
                class_id_ = Mrow(Row, "Class_id")
                For i = 0 To Global_listbox.Items.Count - 1
                    If ListItemD(Global_listbox, i) = class_id_ Then
                        If Len(temp) = 0 Then
                            temp = temp & ListDesc(Global_listbox, i)
                            Exit For
                        Else
                            temp = temp & ", " & ListDesc(Global_listbox, i)
                            Exit For
                        End If
                        '
                    End If
                Next i

            Next Row
        Else
            For Each Row In DtsetMV0.Tables("H").Select("Student_id=" & Str(Student_id))
                class_id_ = Mrow(Row, "Class_id")
                For i = 0 To Global_listbox.Items.Count - 1
                    If ListItemD(Global_listbox, i) = class_id_ Then
                        If Len(temp) = 0 Then
                            temp = temp & ListDesc(Global_listbox, i)
                            Exit For
                        Else
                            temp = temp & ", " & ListDesc(Global_listbox, i)
                            Exit For
                        End If
                        '
                    End If
                Next i

            Next Row
        End If
        Return (temp)
    End Function
    ''' <summary>
    ''' Lists the students tied to a pickup person, with class and alert tags. Rows are first
    ''' collected in a local table, then sorted and printed with repeats removed.
    ''' </summary>
    Public Function Pickup_Students_Details_Report(ByVal pos As Integer) As String
        '
        Dim temp As String = ""
        '
        ' Define a Classdata List
        Dim Class_Data As String = ""
        Dim Student_Name, Surname_Classes As String
        Dim XList As New ListBox

        ' Column positions matter because the print loop reads by index: 1 Surname, 2 Name, 3
        ' Class_Name, 4 Student_id, 5 Custody, 6 Protection, 7 Violence, 10 Class_id, 11 Medical.
        Dim Students_in_class As New DataTable
        Students_in_class.Columns.Add("Position1", GetType(Integer))
        Students_in_class.Columns.Add("Surname", GetType(String))
        Students_in_class.Columns.Add("Name", GetType(String))
        Students_in_class.Columns.Add("Class_Name", GetType(String))
        Students_in_class.Columns.Add("Student_id", GetType(Integer))
        Students_in_class.Columns.Add("Custody", GetType(Integer))
        Students_in_class.Columns.Add("Protection", GetType(Integer))
        Students_in_class.Columns.Add("Violence", GetType(Integer))
        Students_in_class.Columns.Add("Department_ID", GetType(Integer))
        Students_in_class.Columns.Add("Dept_Position", GetType(Integer))
        Students_in_class.Columns.Add("Class_id", GetType(Integer))
        Students_in_class.Columns.Add("Medical", GetType(Integer))

        Dim mode As Integer = Master_Table.Rows(pos).Item("Mode")
        Dim Adult_Id As Integer = Val(Master_Table.Rows(pos).Item("Adult_Id"))
        Dim Person_Id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))

        Dim Name, Surname, Class_G As String
        Dim student_id_, Class_id_, Position1, Dept_Position As Integer
        Dim Medical, Custody, Protection, Family_Violence As Integer
        Dim Listed_Student_Id, Department_Id As Integer

        ' Report_Find_Students_For_Student2 fills XList with one item per student; column 1 is the
        ' student id and column 2 chooses the source table.
        Report_Find_Students_For_Student2(Adult_Id, mode, XList)
        Dim Rows
        For index = 0 To XList.Items.Count - 1
            student_id_ = ListItemD2(XList, 1, index)
            ' A column 2 value of 1 reads table N, any other value reads table O. A student can
            ' give several rows, one per class.
            If ListItemD2(XList, 2, index) = 1 Then
                '
                Rows = DtsetMV0.Tables("N").Select("student_id=" & Str(student_id_))
                For Each Row In Rows
                    Name = Mrow(Row, "Name")
                    ' Surname choice: Class_Room_Individual_Surname 0 always uses Surname.
                    ' Otherwise Surname is kept only when Surname_hidden is -1 and
                    ' Class_Room_Individual_Surname_Hidden is 0; else Other_Surname is used when
                    ' non-empty, falling back to Surname.
                    If Class_Room_Individual_Surname = 0 Then
                        Surname = Mrow(Row, "Surname")
                    Else
                        If Mrow(Row, "Surname_hidden") = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                            Surname = Mrow(Row, "Surname")
                        Else
                            Surname_Classes = Mrow(Row, "Other_Surname")
                            If Len(Surname_Classes) > 0 Then
                                Surname = Surname_Classes
                            Else
                                Surname = Mrow(Row, "Surname")
                            End If
                        End If
                    End If
                    Class_G = Mrow(Row, "Class_G")
                    Class_id_ = Mrow(Row, "Class_id")
                    Position1 = Mrow(Row, "Position1")
                    Dept_Position = Mrow(Row, "Dept_Position")
                    Medical = Mrow(Row, "Medical")
                    Custody = Mrow(Row, "Custody_alert")
                    Protection = Mrow(Row, "Protection_Order")
                    Family_Violence = Mrow(Row, "Family_Violence")
                    If Class_Manager_Report_Mode = 1 Then
                        For index1 = 0 To Students_in_class.Rows.Count - 1
                            If Listed_Student_Id = Students_in_class.Rows(index1).Item("Student_id") Then GoTo skip1
                        Next index1
                    End If
                    Students_in_class.Rows.Add(Position1, Surname, Name, Class_G, student_id_, Custody, Protection, Family_Violence, Department_Id, Dept_Position, Class_id_, Medical)
skip1:
                Next Row
            Else
                Rows = DtsetMV0.Tables("O").Select("student_id=" & Str(student_id_))
                '
                For Each Row In Rows
                    Name = Mrow(Row, "Given")
                    Surname = Mrow(Row, "Surname")
                    Class_G = Mrow(Row, "Class_G")
                    Class_id_ = Mrow(Row, "Class_id")
                    Position1 = Mrow(Row, "Position1")
                    Dept_Position = Mrow(Row, "Dept_Position")
                    Medical = Mrow(Row, "Medical")

                    Custody = Mrow(Row, "Custody_alert")
                    Protection = Mrow(Row, "Protection_Order")
                    Family_Violence = Mrow(Row, "Family_Violence")
                    If Class_Manager_Report_Mode = 1 Then
                        For index1 = 0 To Students_in_class.Rows.Count - 1
                            If Listed_Student_Id = Students_in_class.Rows(index1).Item("Student_id") Then GoTo skip2
                        Next index1
                    End If
                    Students_in_class.Rows.Add(Position1, Surname, Name, Class_G, student_id_, Custody, Protection, Family_Violence, Department_Id, Dept_Position, Class_id_, Medical)
skip2:
                Next Row
            End If
        Next index

        ' Report mode 0 sorts by department position, class position, surname and name; mode 1
        ' sorts by surname then name only.
        If Class_Manager_Report_Mode = 0 Then
            Students_in_class.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
        Else
            Students_in_class.DefaultView.Sort = "Surname ASC,Name ASC"
        End If

        ' listbox1 records what has been printed so later rows can be skipped.
        Dim listbox1 As ListBox = New ListBox
        For Each rowView As DataRowView In Students_in_class.DefaultView         ' rowView is the row 
            ' In mode 1 a student id already printed is skipped, giving one line per student. In
            ' mode 0 only the same student and class pair is skipped, so a student in two classes
            ' gets two lines.
            If Class_Manager_Report_Mode = 1 Then ' building
                For index1 = 0 To listbox1.Items.Count - 1
                    If rowView(4) = ListItemD(listbox1, index1) Then GoTo cont1
                Next index1

            Else
                For index1 = 0 To listbox1.Items.Count - 1
                    If rowView(4) = ListItemD2(listbox1, 1, index1) Then
                        If rowView(10) = ListItemD2(listbox1, 2, index1) Then
                            GoTo cont1

                        End If
                    End If
                Next index1
            End If
            ' Mode 0 lines start with "Class \ "; mode 1 lines are just the name. Alert tags
            ' follow in both, and Carriage_R goes only between lines.
            If Class_Manager_Report_Mode = 0 Then
                If Len(temp) > 0 Then temp = temp & Carriage_R
                ' class And name earlier in the day_changed 9.018r
                temp = temp & rowView(3) & " \ " & rowView(1) & " " & rowView(2) & Student_Pickup_Alerts_Details(rowView(11), rowView(5), rowView(6), rowView(7))
            Else
                If Len(temp) > 0 Then temp = temp & Carriage_R
                temp = temp & rowView(1) & " " & rowView(2) & Student_Pickup_Alerts_Details(rowView(11), rowView(5), rowView(6), rowView(7))
            End If
            ' The stored key must match the check above: the student id alone in mode 1, the
            ' student id and class id pair in mode 0.
            If Class_Manager_Report_Mode = 1 Then
                ' used for building the students only
                ListBuild(listbox1, "", (rowView(4)))
            Else
                ' in this case it will put the students in but not the teachers
                ListBuild2(listbox1, "", (rowView(4)), (rowView(10)), -7)
            End If
cont1:
        Next rowView

        Return (temp)
    End Function
    ''' <summary>
    ''' Lists the students in a teacher's classes with alert tags, drawing on tables N and O for the
    ''' class filter built below.
    ''' </summary>
    Public Function Teacher_Students_in_Class(ByVal pos As Integer) As String
        '
        Dim temp As String = ""
        Dim Name_Temp As String = ""
        '
        ' Define a Classdata List
        Dim teacher_id_ As Integer
        Dim Class_Data As String = ""
        Dim Student_Name, Surname_Classes As String
        ' Changed 'index' to 'index3'  9.006c
        Dim index3 As Integer
        Dim XList As New ListBox

        ' Uses the same column layout as the pickup student list, so rowView indexes mean the same
        ' here.
        Dim Students_in_class As New DataTable
        Students_in_class.Columns.Add("Position1", GetType(Integer))
        Students_in_class.Columns.Add("Surname", GetType(String))
        Students_in_class.Columns.Add("Name", GetType(String))
        Students_in_class.Columns.Add("Class_Name", GetType(String))
        Students_in_class.Columns.Add("Student_id", GetType(Integer))
        Students_in_class.Columns.Add("Custody", GetType(Integer))
        Students_in_class.Columns.Add("Protection", GetType(Integer))
        Students_in_class.Columns.Add("Violence", GetType(Integer))
        Students_in_class.Columns.Add("Department_ID", GetType(Integer))
        Students_in_class.Columns.Add("Dept_Position", GetType(Integer))
        Students_in_class.Columns.Add("Class_id", GetType(Integer))
        Students_in_class.Columns.Add("Medical", GetType(Integer))

        teacher_id_ = Val(Master_Table.Rows(pos).Item("Teacher_Id"))
        Dim person_id As Integer = Val(Master_Table.Rows(pos).Item("Person_Id"))


        Dim classes_list = ""
        ' In report mode 1 the filter is built from the teacher's table U rows. For classes 3 and
        ' 7 it reads "Class_id =3 OR Class_id =7".
        If Class_Manager_Report_Mode = 1 Then
            For Each Row In DtsetMV0.Tables("U").Select("Teacher_id = " & Str(teacher_id_))
                If Len(classes_list) = 0 Then
                    classes_list = "Class_id =" & Mrow(Row, "Class_id")
                Else
                    classes_list = classes_list & " OR Class_id =" & Mrow(Row, "Class_id")
                End If
            Next Row
        Else
            ' In other modes the filter comes from the Teacher_class_filter global.
            classes_list = Teacher_class_filter
        End If

        ' An empty filter means no classes, so "" is returned before any select runs.
        If Len(classes_list) = 0 Then
            Return ("")
        End If

        Dim name_class, surname_class As String
        Dim Department_Id As Integer
        name_class = "N"
        surname_class = "O"
        Dim Name, Surname, Class_G As String
        Dim student_id_, Class_id_, Position1, Dept_Position As Integer
        Dim Medical, Custody, Protection, Family_Violence As Integer

        ' Every row from table N and then table O matching the filter is added, with the surname
        ' chosen by the same rules as the pickup list.
        For Each Row In DtsetMV0.Tables(name_class).Select(classes_list)
            Name = Mrow(Row, "Name")
            If Class_Room_Individual_Surname = 0 Then
                Surname = Mrow(Row, "Surname")
            Else
                If Mrow(Row, "Surname_hidden") = -1 And Class_Room_Individual_Surname_Hidden = 0 Then
                    Surname = Mrow(Row, "Surname")
                Else
                    Surname_Classes = Mrow(Row, "Other_Surname")
                    If Len(Surname_Classes) > 0 Then
                        Surname = Surname_Classes
                    Else
                        Surname = Mrow(Row, "Surname")
                    End If
                End If
            End If
            Class_G = Mrow(Row, "Class_G")
            Class_id_ = Mrow(Row, "Class_id")
            Position1 = Mrow(Row, "Position1")
            Dept_Position = Mrow(Row, "Dept_Position")

            Medical = Mrow(Row, "Medical")
            Custody = Mrow(Row, "Custody_alert")
            Protection = Mrow(Row, "Protection_Order")
            Family_Violence = Mrow(Row, "Family_Violence")
            student_id_ = Mrow(Row, "student_id")

            Students_in_class.Rows.Add(Position1, Surname, Name, Class_G, student_id_, Custody, Protection, Family_Violence, Department_Id, Dept_Position, Class_id_, Medical)

        Next Row
        For Each Row In DtsetMV0.Tables(surname_class).Select(classes_list)
            ' Names from table O get "(v)" appended, so they can be told apart in the output.
            Name = Mrow(Row, "Given") & "(v)"
            Surname = Mrow(Row, "Surname")
            Class_G = Mrow(Row, "Class_G")
            Class_id_ = Mrow(Row, "Class_id")
            Position1 = Mrow(Row, "Position1")
            Dept_Position = Mrow(Row, "Dept_Position")

            Custody = Mrow(Row, "Custody_alert")
            Medical = Mrow(Row, "Medical")
            Protection = Mrow(Row, "Protection_Order")
            Family_Violence = Mrow(Row, "Family_Violence")
            student_id_ = Mrow(Row, "student_id")

            Students_in_class.Rows.Add(Position1, Surname, Name, Class_G, student_id_, Custody, Protection, Family_Violence, Department_Id, Dept_Position, Class_id_, Medical)

        Next Row

        ' The sort choice is the reverse of the pickup list: here mode 1 sorts by department and
        ' class position, mode 0 by surname and name.
        If Class_Manager_Report_Mode = 1 Then
            Students_in_class.DefaultView.Sort = "Dept_Position ASC,Position1 ASC,Surname ASC,Name ASC"
        Else
            Students_in_class.DefaultView.Sort = "Surname ASC,Name ASC"
        End If
        Dim index As Integer
        Dim listbox1 As ListBox = New ListBox
        For Each rowView As DataRowView In Students_in_class.DefaultView         ' rowView is the row 
            ' Only mode 0 skips repeated student ids. In mode 1 no row is skipped, so a student in
            ' two listed classes prints once per class.
            If Class_Manager_Report_Mode = 0 Then ' building
                For index = 0 To listbox1.Items.Count - 1
                    If rowView(4) = ListItemD(listbox1, index) Then GoTo cont1
                Next index
            End If
            ' Mode 1 lines start with "Class \ "; mode 0 lines are just the name. Lines are joined
            ' with Carriage_R and have no trailing separator.
            If Class_Manager_Report_Mode = 1 Then
                If Len(temp) > 0 Then temp = temp & Carriage_R
                temp = temp & rowView(3) & " \ " & rowView(1) & " " & rowView(2) & Student_Pickup_Alerts_Details(rowView(11), rowView(5), rowView(6), rowView(7))
            Else
                If Len(temp) > 0 Then temp = temp & Carriage_R
                temp = temp & rowView(1) & " " & rowView(2) & Student_Pickup_Alerts_Details(rowView(11), rowView(5), rowView(6), rowView(7))
            End If
            If Class_Manager_Report_Mode = 0 Then
                ' used for building the students only
                ListBuild(listbox1, "", (rowView(4)))
            Else
                ' in this case it will put the students in but not the teachers
                ListBuild2(listbox1, "", (rowView(4)), (rowView(10)), -7)
            End If
cont1:
        Next rowView
        Return (temp)
    End Function

    ''' <summary>
    ''' Builds the alert tag text from four flags, each counted only when it equals 1. Example: md
    ''' 0, Cus 1, prt 0, vl 1 gives " (Custody Alert) (Family Violence Alert)".
    ''' </summary>
    Public Function Student_Pickup_Alerts_Details(ByVal md As Integer, ByVal Cus As Integer, ByVal prt As Integer, ByVal vl As Integer) As String
        '
        Dim temp As String = ""
        ' Each tag starts with a space, so the result can be appended straight after a name.
        If md = 1 Then temp = " (Medical Alert)"
        If Cus = 1 Then temp = temp & " (Custody Alert)"
        If prt = 1 Then temp = temp & " (Family Protection Order)"
        If vl = 1 Then temp = temp & " (Family Violence Alert)"
        Return (temp)
    End Function


End Module
