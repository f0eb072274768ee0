' Talks to an SMS gateway over HTTP and prepares messages for sending. It reads gateway settings
' and a distribution list from the database, escapes form values, queries the account credit, and
' passes a queue program its settings through a file before starting it. Load_In_SMS_Details fills
' the caller's variables from the settings table. Those values feed SMS_Find_Balance, which needs
' Sms_Cost in the decimal form that routine builds, and Activate_Sms_Queue, which writes them to
' Sms_Setup.dat in a fixed line order. Schedule times are shifted to a fixed offset from UTC and
' escaped in the same way as the other form values.
Imports System.Net
Imports System.IO
Imports System.Text

Module Sms_Module

    ''' <summary>
    ''' The SMS gateway: the first line of Sms_Gateway.dat beside the program when it names one (so a run
    ''' can point it at a server on this machine), else the provider's address.
    ''' </summary>
    Public Function Sms_Gateway_Address() As String
        Dim setting As String = root_path & "Sms_Gateway.dat"
        If File.Exists(setting) Then
            Dim first As String = Trim(File.ReadAllLines(setting)(0))
            ' Trailing slashes are trimmed and exactly one is added back, so "host/api//" and
            ' "host/api" both become "host/api/". Callers can then append a script name directly,
            ' as SMS_Find_Balance does. A blank first line falls through to the built-in address.
            If Len(first) > 0 Then Return first.TrimEnd("/"c) & "/"
        End If
        Return "https://api.smsglobal.com/"
    End Function

    Public Sub username_register(ByVal sms_user_name() As String, ByVal sms_password() As String, ByVal opt As Integer, ByVal amt As Integer)
        'for future development

    End Sub

    ''' <summary>
    ''' Strips a phone number down to its digits, so "+61 (0)412-345" becomes "610412345". No
    ''' country or area prefix is added or removed. Blank or all-space input returns "".
    ''' </summary>
    Public Function Fix_Mobile_Number(ByVal nm As String) As String

        Dim xx As Integer
        Dim v2 As String
        Dim x As Integer
        Dim v1 As String
        Dim out_string As String = ""

        Fix_Mobile_Number = ""

        nm = Trim(nm)
        If Len(nm) = 0 Then
            Fix_Mobile_Number = ""
            Exit Function
        End If

        'keep only the digits
        For xx = 1 To Len(nm)
            v2 = Mid(nm, xx, 1)
            x = Asc(v2)

            'reject when > than 9     ?
            'reject when < than 0     , / space
            v1 = ""

            ' ASCII 48 to 57 are the characters "0" to "9". Every other character contributes the
            ' empty v1, so it is simply dropped rather than replaced.
            If (x > 47) And (x < 58) Then
                'is digit - yes
                v1 = v2
            End If

            out_string = out_string & v1
        Next
        Fix_Mobile_Number = out_string
    End Function

    ''' <summary>
    ''' Opens the provider's sign-up page in the default browser through the shell. If that fails,
    ''' the user is shown the address to enter by hand.
    ''' </summary>
    Public Sub access_smsglobal()
        Try

            CursorBusy()

            System.Diagnostics.Process.Start("https://www.smsglobal.com/?aff=Pastoral")

            CursorFree()
            Exit Sub
        Catch ex As Exception
            Dim msg As String

            msg = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            Call err("Smsglobal Account Creation", ex, msg, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Results come back through the ByRef arguments. Sms_Available is set to -1 on any gateway
    ''' error, on a failed request, or on an unreadable reply. On a gateway error or a failed
    ''' request, Sms_Balance and Sms_Pre_Cost are left as the caller passed them.
    ''' </summary>
    Public Sub SMS_Find_Balance(ByRef Sms_Available As Integer, ByRef Sms_Balance As String, ByRef Sms_Pre_Cost As Single, ByVal SMS_Username As String, ByVal SMS_password_w As String, ByVal SMS_international_area As String, ByVal Sms_Cost As String)

        Dim responseText As String
        Dim new_country As String
        Dim Live_Array As Single
        Dim x As Integer
        Dim utf8enc As UTF8Encoding
        Dim dataToPost() As Byte
        Dim Th_request As HttpWebRequest
        Dim newStream As Stream
        Dim Th_response As WebResponse
        Dim postParams As String
        Dim webAddr As String

        Try

            webAddr = Sms_Gateway_Address() & "credit-api.php?"

            new_country = Sms_Country_Solution(SMS_international_area)

            ' "%" is escaped before SMS_Fix_Message runs because that routine produces "%"
            ' sequences of its own. Escaping "%" afterwards would turn a space's "%20" into
            ' "%2520".
            SMS_Username = Replace(SMS_Username, "%", "%25")
            SMS_password_w = Replace(SMS_password_w, "%", "%25")
            Call SMS_Fix_Message(SMS_Username)     'slow
            Call SMS_Fix_Message(SMS_password_w)

            ' The country code comes from Sms_Country_Solution, so an unknown or blank area code
            ' still posts "AU".
            postParams = "user=" & SMS_Username & "&password=" & SMS_password_w & "&country=" & new_country

            'Create UTF8 encoded byte array from parameter string
            utf8enc = New UTF8Encoding
            dataToPost = utf8enc.GetBytes(postParams)

            'Create Web request
            Th_request = WebRequest.Create(webAddr)
            Th_request.Method = "POST"
            Th_request.ContentType = "application/x-www-form-urlencoded"
            Th_request.ContentLength = dataToPost.Length

            'Write to the web requestr
            newStream = Th_request.GetRequestStream()
            newStream.Write(dataToPost, 0, dataToPost.Length)
            newStream.Close()

            'Get the response
            Th_response = Th_request.GetResponse()
            responseText = New StreamReader(Th_response.GetResponseStream(), utf8enc).ReadToEnd()
            Th_response.Close()

            ' InStr returns a position, and any nonzero position counts as True. The word ERROR
            ' anywhere in the reply, in any case, therefore ends the routine before parsing.
            If InStr(UCase(responseText), "ERROR") Then
                Sms_Available = -1
                Exit Sub
            End If

            Try

                ' x is the position of the first ";". The amount is read from character 9 up to
                ' just before it. For example, a ";" at position 14 yields characters 9 to 13.
                ' With no ";", x is 0, the length becomes negative and Mid throws, which the inner
                ' Catch turns into -1 and a zero balance.
                x = (InStr(responseText, ";"))

                Live_Array = CSng(Val(Mid(responseText, 9, (x - 9))))

                ' The credit is divided by the per-message cost from Load_In_SMS_Details. A credit
                ' of 10 at "0.05" gives 200, and at "0.03" gives 333.33, which CInt rounds to 333.
                ' A zero cost gives infinity, CInt overflows, and the inner Catch sets -1.
                Sms_Available = CInt(Live_Array / Val(Sms_Cost))

            Catch ex As Exception
                Sms_Available = -1
                Live_Array = 0
            End Try

            ' Sms_Balance is formatted with a leading zero and with parentheses for negatives.
            ' After a parse failure it shows a zero amount.
            Sms_Balance = FormatCurrency(Str(Live_Array), , , TriState.True, TriState.True)

            ' Rounds to cents with halves going away from zero, so 7.125 becomes 7.13 rather than
            ' the banker's 7.12.
            Sms_Pre_Cost = CSng(Math.Round(Live_Array, 2, MidpointRounding.AwayFromZero))

        Catch ex As Exception
            Sms_Available = -1
            ' Th_response is still Nothing if the failure came before GetResponse returned, hence
            ' the check before closing it.
            If Th_response IsNot Nothing Then Th_response.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Maps a dialling prefix to the gateway's country code: "61" gives AU, "64" NZ, "44" GB and
    ''' "1" US. Surrounding spaces are trimmed first. Blank input and every other prefix give AU.
    ''' </summary>
    Public Function Sms_Country_Solution(ByVal SMS_international_area As String) As String

        SMS_international_area = Trim(SMS_international_area)

        If SMS_international_area = "61" Then
            Sms_Country_Solution = "AU"
            Exit Function
        End If

        If SMS_international_area = "64" Then
            Sms_Country_Solution = "NZ"
            Exit Function
        End If

        If SMS_international_area = "44" Then
            Sms_Country_Solution = "GB"
            Exit Function
        End If

        If SMS_international_area = "1" Then
            Sms_Country_Solution = "US"
            Exit Function
        End If

        If Len(SMS_international_area) = 0 Then
            Sms_Country_Solution = "AU"
            Exit Function
        End If

        Sms_Country_Solution = "AU"

    End Function

    ''' <summary>
    ''' Percent-escapes the value in place. Callers must already have replaced "%" with "%25" so
    ''' that the sequences added here are not escaped twice.
    ''' </summary>
    Public Sub SMS_Fix_Message(ByRef fix_message As String)

        'same as Sub Fix_Message() but with & option added - only AU use this
        '" ", "\", ";", ":", "?", "&", "/", "="


        fix_message = Replace(fix_message, " ", "%20")          'space - 20
        fix_message = Replace(fix_message, "&", "%26")          '& - 26
        fix_message = Replace(fix_message, "!", "%21")          '! - 21
        fix_message = Replace(fix_message, "#", "%23")          '# - 23
        fix_message = Replace(fix_message, "$", "%24")          '$ - 24
        fix_message = Replace(fix_message, "(", "%28")          '( - 28
        fix_message = Replace(fix_message, ")", "%29")          ') - 29
        fix_message = Replace(fix_message, "+", "%2B")          '+ - 2B
        fix_message = Replace(fix_message, "{", "%7B")          '{ - 7B
        fix_message = Replace(fix_message, "}", "%7D")          '} - 7D
        fix_message = Replace(fix_message, "[", "%5B")          '[ - 5B
        fix_message = Replace(fix_message, "]", "%5D")          '] - 5D
        fix_message = Replace(fix_message, "\", "%5C")          '\ - 5C
        fix_message = Replace(fix_message, "|", "%7C")          '| - 7C
        fix_message = Replace(fix_message, ";", "%3B")          '; - 3B
        fix_message = Replace(fix_message, ":", "%3A")          ': - 3A
        fix_message = Replace(fix_message, ",", "%2C")          ', - 2C
        fix_message = Replace(fix_message, """", "%22")         '" - 22
        fix_message = Replace(fix_message, "'", "%27")          '' - 27
        fix_message = Replace(fix_message, "?", "%3F")          '? - 3F
        fix_message = Replace(fix_message, "&", "%26")          '& - 26
        fix_message = Replace(fix_message, "/", "%2F")          '/ - 2F
        fix_message = Replace(fix_message, "=", "%3D")          '= - 3D
        fix_message = Replace(fix_message, "^", "%5E")          '^ - 5E
        fix_message = Replace(fix_message, "`", "%60")          '` - 60
        fix_message = Replace(fix_message, "~", "%7E")          '~ - 7E
    End Sub

    ''' <summary>
    ''' Values come from row 0 of tbl_Sms_setup. A non-blank alternative_sms_name,
    ''' alternative_sms_pass or alternative_sms_user, which are declared outside this routine, takes
    ''' the place of the stored name, password or return number.
    ''' </summary>
    Public Sub Load_In_SMS_Details(ByRef Sms_Option As String, ByRef Sms_Name As String, ByRef Sms_Password As String, ByRef Sms_Return_Mobile As String, ByRef Sms_International_Area As String, ByRef Sms_Cost As String, ByRef Sms_First_Digits As String, ByRef Sms_Local_Area As String, ByRef Sms_Low_Amount As String, ByRef Sms_Daylight_Saving As Integer)

        Dim new_sms_cost As String
        Dim x1 As Integer

        Call OpenGSV("tbl_Sms_setup")

        Sms_Option = ViewGSE("SMS_option", 0)

        If Len(Trim(alternative_sms_name)) > 0 Then
            Sms_Name = alternative_sms_name
        Else
            Sms_Name = ViewGSE("SMS_Name", 0)
        End If

        If Len(Trim(alternative_sms_pass)) > 0 Then
            Sms_Password = alternative_sms_pass
        Else
            Sms_Password = ViewGSE("SMS_Password", 0)
        End If

        If Len(Trim(alternative_sms_user)) > 0 Then
            Sms_Return_Mobile = alternative_sms_user
        Else
            Sms_Return_Mobile = ViewGSE("SMS_Return_Number", 0)
        End If

        Sms_International_Area = ViewGSE("SMS_Area", 0)

        new_sms_cost = ViewGSE("SMS_Cost", 0)

        ' The stored cost is read as cents, and any digits after a dot are kept as further decimal
        ' places. x1 counts those digits so that only the whole-cent part is measured below.
        If InStr(new_sms_cost, ".") > 0 Then
            x1 = Len(new_sms_cost) - InStr(new_sms_cost, ".")
            new_sms_cost = new_sms_cost.Replace(".", "")
        Else
            x1 = 0
        End If

        ' A single whole-cent digit needs a padding zero. "5" gives "0.05", "12" gives "0.12",
        ' "2.5" gives "0.025" and "12.5" gives "0.125".
        If (Len(new_sms_cost) - x1) = 1 Then
            Sms_Cost = "0.0" & new_sms_cost
        Else
            Sms_Cost = "0." & new_sms_cost
        End If

        Sms_First_Digits = ViewGSE("SMS_First_Digits", 0)

        Sms_Local_Area = ViewGSE("SMS_Local_Area", 0)

        Sms_Low_Amount = ViewGSE("SMS_Low_Amount", 0)

        ' CInt throws if the stored value is not numeric, and nothing here catches that.
        Sms_Daylight_Saving = CInt(ViewGSE("SMS_Daylight_Saving", 0))

    End Sub

    ''' <summary>
    ''' Writes one value per line with no keys, so each value's meaning rests only on its position.
    ''' Any existing file is deleted first so no lines from an earlier run remain.
    ''' </summary>
    Public Sub Activate_Sms_Queue(ByVal Auto_Start_Send As Integer, ByVal Sms_Option As String, ByVal Sms_Name As String, ByVal Sms_Password As String, ByVal Sms_Return_Mobile As String, ByVal Sms_International_Area As String, ByVal Sms_Cost As String, ByVal Sms_First_Digits As String, ByVal Sms_Local_Area As String, ByVal Sms_Low_Amount As String, ByVal Sms_Daylight_Saving As Integer)

        Dim SMS_Filename As String
        Dim Sms_Setup As System.IO.StreamWriter
        Dim ERR_Function As String

        Try

            SMS_Filename = (Sms_Data_Path & "Sms_Setup.dat")
            If File.Exists(SMS_Filename) Then
                File.Delete(SMS_Filename)
            End If
            Sms_Setup = New StreamWriter(SMS_Filename)

            Sms_Setup.WriteLine(Sms_Option)
            Sms_Setup.WriteLine(Sms_Name)
            Sms_Setup.WriteLine(Sms_Password)
            Sms_Setup.WriteLine(Sms_Return_Mobile)
            Sms_Setup.WriteLine(Sms_International_Area)
            Sms_Setup.WriteLine(Sms_Cost)
            Sms_Setup.WriteLine(Sms_First_Digits)
            Sms_Setup.WriteLine(Sms_Local_Area)
            Sms_Setup.WriteLine(Sms_Low_Amount)
            Sms_Setup.WriteLine(Sms_Daylight_Saving)
            Sms_Setup.WriteLine(Auto_Start_Send)
            Sms_Setup.WriteLine(Church_Path & Family_DB)
            Sms_Setup.WriteLine(Sms_History_Path)


            ' Two empty lines are written here so that every later value keeps its fixed position.
            Sms_Setup.WriteLine("")         'calculate number of sms cells used
            Sms_Setup.WriteLine("")

            ' Only an automatic start passes the created file number range. Otherwise both lines
            ' hold "0", and the line count stays the same either way.
            If Auto_Start_Send = 1 Then

                Sms_Setup.WriteLine(Lower_created_file_number)     'conserve smsglobal keyword ids
                Sms_Setup.WriteLine(Higher_created_file_number)     'conserve smsglobal keyword ids

            Else
                Sms_Setup.WriteLine("0")
                Sms_Setup.WriteLine("0")
            End If


            Sms_Setup.WriteLine(Global_Path)
            Sms_Setup.WriteLine()

            Sms_Setup.Close()
            Sms_Setup.Dispose()

            Auto_Start_Send = 0

            ' The file just written is removed when the queue program is absent, so no settings
            ' file is left behind without a program to use it.
            If Not File.Exists(root_path & Sms_Queue_Program_Name) Then
                If File.Exists(SMS_Filename) Then
                    File.Delete(SMS_Filename)
                End If

                MsgBox("Unable to run the 'Queue' program as it is not installed, please reinstall Pastoral Care to fix this problem", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Application.DoEvents()

            ' The started Process is kept in Sms_Queue_Start for use elsewhere.
            Sms_Queue_Start = Process.Start(root_path & Sms_Queue_Program_Name)

            Application.DoEvents()

        Catch ex As Exception

            ERR_Function = ""
            Call err("Launch SMS Queue Program", ex, ERR_Function, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Fills Global_Checklist, the two checkboxes and Global_listbox from the list with this id. It
    ''' returns -1 when no one qualifies and 0 otherwise. The message box is skipped when
    ''' export_suppress is -1.
    ''' </summary>
    Public Function load_Sms_List(ByVal id As Integer) As Integer

        Dim max As Integer
        Dim x As Integer
        Dim t As String
        Dim list_order_char, list_active As String
        ' This alternative_sms_name is a local Integer, separate from the one Load_In_SMS_Details
        ' reads.
        Dim hidden_list, alternative_sms_name, surname_id, person_id As Integer
        Dim variation As Integer
        Dim status As Object
        Dim condition, Decease_Person, Archive_Status As Integer
        Dim Print_Status As Integer

        Global_listbox.Items.Clear()

        Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(id) & ";")

        ' x is still 0 here, so these settings come from the first row of the list header.
        list_order_char = ViewSV("list_order", x)
        list_active = ViewSV("list_order_active", x)
        hidden_list = CInt(ViewSV("list_hidden", x))
        alternative_sms_name = CInt(ViewSV("list_other_surname", x))
        variation = CInt(ViewSV("list_Send", x))

        Global_Checklist.Items.Clear()

        ' Each digit in list_order adds one contact method in the order the digits appear. With
        ' "213", the checklist reads Family Mobile, Personal Mobile, Family Phone. Characters
        ' other than 1 to 6, or a string shorter than 6, simply add fewer items.
        For x = 1 To 6
            t = Mid(list_order_char, x, 1)
            If t = "1" Then ListBuild(Global_Checklist, "Personal Mobile", 0)
            If t = "2" Then ListBuild(Global_Checklist, "Family Mobile", 1)
            If t = "3" Then ListBuild(Global_Checklist, "Family Phone", 2)
            If t = "4" Then ListBuild(Global_Checklist, "Family Fax", 3)
            If t = "5" Then ListBuild(Global_Checklist, "Business Phone", 4)
            If t = "6" Then ListBuild(Global_Checklist, "Business Fax", 5)
        Next

        For x = 0 To Global_Checklist.Items.Count - 1
            ' list_active is read by checklist position, not by method. With "213" and "101",
            ' Family Mobile and Family Phone are ticked.
            If Mid(list_active, x + 1, 1) = "1" Then
                Global_Checklist.SetItemChecked(x, True)
            Else
                Global_Checklist.SetItemChecked(x, False)
            End If
        Next

        If hidden_list = 1 Then
            Global_Sms_Hidden_Checkbox.Checked = True
        Else
            Global_Sms_Hidden_Checkbox.Checked = False
        End If

        If alternative_sms_name = 1 Then
            Global_Sms_Surname_Checkbox.Checked = True
        Else
            Global_Sms_Surname_Checkbox.Checked = False
        End If

        Call OpenSV("SELECT * FROM [qry_list_load] WHERE [list_id] =" & Str(id) & ";")

        Call OpenSV2("[qry_filter_everything]")

        max = MaxRowSV

        ' The loop runs from 0 to MaxRowSV inclusive over the members query opened just above.
        For x = 0 To max
            surname_id = CInt(ViewSV("surname_id", x))
            person_id = CInt(ViewSV("person_id", x))

            ' When pass35 is -1, each person is looked up in the qry_filter_everything set. Only
            ' people with Condition below 3 who are neither deceased nor archived are added.
            ' Otherwise every member is added.
            If pass35 = -1 Then

                status = LRow2("person_id=" & person_id)

                condition = Vrow(status(0)("Condition"))
                Decease_Person = Vrow(status(0)("decease"))
                Archive_Status = Vrow(status(0)("Archive"))

                If condition < 3 And Decease_Person = 0 And Archive_Status = 0 Then
                    Print_Status = -1
                Else
                    Print_Status = 0
                End If
            Else
                Print_Status = -1
            End If
            If Print_Status = -1 Then
                ListBuild4(Global_listbox, ViewSV("surname", x), surname_id, person_id, ViewSV("forced_list", x), ViewSV("forced_person", x))
            End If
        Next

        If Global_listbox.Items.Count = 0 And export_suppress = -1 Then
            load_Sms_List = -1
            Exit Function
        End If

        If Global_listbox.Items.Count = 0 Then
            MsgBox("No people exist in this list", MsgBoxStyle.Information, Pc)
            load_Sms_List = -1
            Exit Function
        End If

        ' Only a list with at least one person updates list_Family_Mode.
        list_Family_Mode = variation    'needed to alter 'tmp' file

        load_Sms_List = 0
    End Function

    ''' <summary>
    ''' Every output is cleared first, so an unticked Schedule leaves them all blank.
    ''' </summary>
    Public Sub Test_Schedule_time(ByVal Sms_Daylight_Saving As Integer, ByVal Schedule As CheckBox, ByVal Schedule_Pick_Date As DateTimePicker, ByVal Schedule_Pick_Time As DateTimePicker, ByRef Schedule_Send As String, ByRef Schedule_Display As String, ByRef Schedule_Time_picker As String, ByRef Schedule_Date_picker As String)

        Dim Time_check As Integer
        Dim Schedule_time As Date
        Dim GMT_Time As Date
        Dim Local_Schedule As Date

        Schedule_Send = ""
        Schedule_Display = ""
        Schedule_Time_picker = ""
        Schedule_Date_picker = ""

        If Schedule.Checked = False Then
            Exit Sub
        End If

        ' The date and time text are joined and implicitly converted to a Date using the machine's
        ' culture. ToUniversalTime then treats the result as local time.
        Schedule_time = Schedule_Pick_Date.Value.ToShortDateString & " " & Schedule_Pick_Time.Value.ToShortTimeString

        GMT_Time = Schedule_time.ToUniversalTime

        ' Daylight saving is tested for the current moment, not for the scheduled one.
        If TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now) = True Then
            Time_check = 1
        Else
            Time_check = 0
        End If

        ' Shifts from UTC by a fixed 10 hours, plus 1 if the machine is now on daylight time, plus
        ' the stored Sms_Daylight_Saving. On a UTC+1 machine without daylight time and a stored 0,
        ' a 2:00 PM pick becomes 13:00 UTC and then 23:00.
        Local_Schedule = DateTime.Parse(GMT_Time).AddHours(+10 + Time_check + Sms_Daylight_Saving)

        ' The 24-hour text has its space and colons escaped for posting. For example, 23:00:00
        ' becomes 23%3A00%3A00.
        Schedule_Send = Local_Schedule.ToString("yyyy-MM-dd HH:mm:ss")
        Schedule_Send = Replace(Schedule_Send, " ", "%20")          'space - 20
        Schedule_Send = Replace(Schedule_Send, ":", "%3A")          ': - 3A
        Schedule_Display = Convert_Short_Date_Time(Local_Schedule)

        ' Both picker values are returned as strings through implicit conversion, so the caller
        ' can keep the user's original choice next to the shifted time.
        Schedule_Time_picker = Schedule_Pick_Time.Value()
        Schedule_Date_picker = Schedule_Pick_Date.Value()

    End Sub


End Module
