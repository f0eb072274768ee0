''' <summary>
''' Helpers that compute ages, validate typed dates and turn date strings into display or database
''' text. Input is parsed with the current Windows culture; display output uses Forced_Date_Format,
''' while the DB_ and Venu_DB_ functions emit month-first invariant-culture text for queries. An
''' unknown year typed as XXXX is checked as 1800 and later counted as age 140. Form helpers filter
''' keys in date boxes and sort a lower/upper pair before formatting it for the database.
''' </summary>
Module Common_Dates
    Function Workout_Age(Brth_Date As String, Todays_Date As Date) As Integer
        On Error Resume Next
        Dim Age As Integer
        Dim quotient As Integer
        Dim remainder As Integer
        Dim ny As Date
        ' An X or the year 1800 marks an unknown birth year, which gets the fixed age 140.
        If InStr(1, UCase(Brth_Date), "X") > 0 Or InStr(1, Brth_Date, "1800") > 0 Then
            Workout_Age = 140
            Exit Function
        End If
        If Not IsDate(Brth_Date) Then
            Workout_Age = 0
            Exit Function
        End If
        ny = Brth_Date
        ' DateDiff by month counts month boundaries and ignores days, so the birthday-month check
        ' below corrects it. Example: born 15/03/2000, today 10/03/2020 gives 240 months, quotient
        ' 20, then 19 because the 15th has not yet come.
        Age = DateDiff(DateInterval.Month, ny, Todays_Date)
        quotient = Math.DivRem(Age, 12, remainder)
        If ny.Month = Todays_Date.Month Then
            Select Case ny.Day
                Case Is > Todays_Date.Day
                    quotient = quotient - 1
            End Select
        End If
        Workout_Age = quotient
    End Function
    ''' <summary>
    ''' Returns -1 for an empty or valid entry and 0 for an invalid one, and rewrites dt in place; a
    ''' nonzero ig suppresses the message.
    ''' </summary>
    Function date_Test(ByRef dt As String, Optional ig As Integer = 0) As Integer
        dt = Trim(UCase(dt))
        Dim no19 As Integer, ct As Integer
        If Len(dt) = 0 Then
            date_Test = -1
            Exit Function
        End If
        ' A trailing XXXX is checked as 1800, and no19 marks that the XXXX must be restored after
        ' reformatting.
        If Len(dt) > 4 Then
            If Right(UCase(dt), 4) = "XXXX" Then
                dt = Left1(dt, Len(dt) - 4) + "1800"
                no19 = -1
            End If
        End If
        If Not IsDate(dt) Then
            ' The Else pairs with the inner If, so Roster_Date_Ausy_USA picks the wording and ig
            ' <> 0 shows nothing.
            If ig = 0 Then If Roster_Date_Ausy_USA = 1 Then MsgBox("The entered date is not in a correct date format." & Carriage_R_D & "DD/MM/YYYY - Australian Date format required", vbInformation, Pc) Else MsgBox("The entered date is not in a correct date format." & Carriage_R_D & "MM/DD/YYYY - American Date format required. If you require the Australian date format you need to change the Windows date format in the Windows Control panel to the Australian Date format.", vbInformation, Pc)
            date_Test = 0
            Exit Function
        End If
        dt = Date_Short_Time(dt)
        If no19 = -1 Then
            ' Counts characters back to and including the last / or - to size the year: four
            ' digits give ct = 5, two digits give ct = 3, and either is replaced by XXXX.
            For i = Len(dt) To 1 Step -1
                ct = ct + 1
                If Mid(dt, i, 1) = "/" Or Mid(dt, i, 1) = "-" Then Exit For
            Next i
            If ct = 5 Then dt = Left(dt, Len(dt) - 4) + "XXXX"
            If ct = 3 Then dt = Left(dt, Len(dt) - 2) + "XXXX"
        End If
        date_Test = -1
    End Function
    ''' <summary>
    ''' Always day-first with a 12-hour clock, regardless of Forced_Date_Format.
    ''' </summary>
    Function Date_short_AND_Time_on_line(s As String) As String
        Dim dtt As Date
        If Len(s) = 0 Then Date_short_AND_Time_on_line = "" : Exit Function
        ' String-to-Date conversion uses the current culture and throws on text that is not a
        ' date.
        dtt = s
        Date_short_AND_Time_on_line = dtt.ToString("dd/MM/yyyy") & " " & dtt.ToString("hh:mm tt")
    End Function
    Function Date_short_AND_Time(s As String) As String
        Dim dtt As Date
        If Len(s) = 0 Then Date_short_AND_Time = "" : Exit Function
        dtt = s
        Date_short_AND_Time = dtt.ToString(Forced_Date_Format) & " " & dtt.ToString("hh:mm tt")
    End Function
    Function Date_Long_Time(s As String) As String
        Dim dtt As Date
        If Len(s) = 0 Then Date_Long_Time = "" : Exit Function
        dtt = s
        Date_Long_Time = dtt.ToLongDateString & " " & dtt.ToString("hh:mm tt")
    End Function
    ''' <summary>
    ''' Seconds are forced to 00 and HH gives a 24-hour clock.
    ''' </summary>
    Public Function Venu_DB_Date(s As String) As String
        If Len(s) = 0 Then Venu_DB_Date = "" : Exit Function
        Venu_DB_Date = CDate(s).ToString("MM/dd/yyyy HH:mm:00", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' The digits in the pattern are literal text, so this yields the start of the day and
    ''' Venu_DB_Date_only_End the last second, bounding a whole-day range.
    ''' </summary>
    Public Function Venu_DB_Date_only_Start(s As String) As String
        If Len(s) = 0 Then Venu_DB_Date_only_Start = "" : Exit Function
        Venu_DB_Date_only_Start = CDate(s).ToString("MM/dd/yyyy 0:0:00", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Venu_DB_Date_No_Time(s As String) As String
        If Len(s) = 0 Then Venu_DB_Date_No_Time = "" : Exit Function
        Venu_DB_Date_No_Time = CDate(s).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Venu_DB_Date_only_End(s As String) As String
        If Len(s) = 0 Then Venu_DB_Date_only_End = "" : Exit Function
        Venu_DB_Date_only_End = CDate(s).ToString("MM/dd/yyyy 23:59:59", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Sub Swap(ByRef AA As String, ByRef b As String)
        Dim tmp As String
        tmp = AA
        AA = b
        b = tmp
    End Sub
    Sub Swap_Number(ByRef h1 As Integer, ByRef h2 As Integer)
        Dim tmp As Integer
        tmp = h1
        h1 = h2
        h2 = tmp
    End Sub
    Public Function DB_Time_Format(Dt As String) As String
        DB_Time_Format = CDate(Dt).ToString("HH:mm:ss")
    End Function
    Public Function DB_Date_Time_Format(Dt As String) As String
        DB_Date_Time_Format = CDate(Dt).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Public Function DB_Date_Format(Dt As String) As String
        DB_Date_Format = CDate(Dt).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Public Function Date_Short_Time(s As String) As String
        If Len(s) = 0 Then Date_Short_Time = "" : Exit Function
        Date_Short_Time = CDate(s).ToString(Forced_Date_Format)
    End Function
    Function Todays_Date() As String
        Todays_Date = Now().ToShortDateString()
    End Function
    ''' <summary>
    ''' For a KeyPress handler: e is late-bound and needs KeyChar and Handled. Handled = True
    ''' discards the key; jumping to bye accepts it.
    ''' </summary>
    Sub Date_Only(ByVal opt As Integer, ByRef e As Object)
        'see form nov_type_edit for example of use.
        'if user is in dates only where time is irrelevant.

        'opt
        '1 = x and X are also allowed

        'allow numbers, slash, dash, full stop and backspace only
        If opt = 1 Then If Asc(e.KeyChar) = 120 Then GoTo bye Else If Asc(e.KeyChar) = 88 Then GoTo bye

        If Asc(e.KeyChar) = 47 Then GoTo bye
        If Asc(e.KeyChar) = 45 Then GoTo bye
        If Asc(e.KeyChar) = 46 Then GoTo bye
        If Asc(e.KeyChar) = 8 Then GoTo bye
        If Asc(e.KeyChar) = 44 Then
            e.Handled = True
        End If
        ' Anything not accepted above and outside 48 to 57, the digits, is rejected, the comma
        ' included.
        If Asc(e.KeyChar) < 48 Then e.Handled = True : Exit Sub
        If Asc(e.KeyChar) > 57 Then e.Handled = True : Exit Sub
        Exit Sub
bye:
    End Sub

    ''' <summary>
    ''' Compares parsed dates, not the strings, so the order follows the calendar.
    ''' </summary>
    Public Sub Correct_Date_Order(ByRef Dt_Lower As String, ByRef Dt_Upper As String)
        'requires lower to upper
        'swape lower with upper if greater
        If CDate(Dt_Lower) > CDate(Dt_Upper) Then Swap(Dt_Lower, Dt_Upper)
    End Sub
    ''' <summary>
    ''' An empty box shows a message, takes focus and returns False; otherwise both boxes show the
    ''' sorted pair and the ByRef strings return in database form with True.
    ''' </summary>
    Public Function Fix_Dates(ByRef lower_date As Windows.Forms.TextBox, ByRef upper_date As Windows.Forms.TextBox, ByRef Dt_Lower As String, ByRef Dt_Upper As String)
        Dt_Lower = ""
        If Len(Trim(lower_date.Text)) = 0 Then
            MsgBox("Please enter a Date.", vbInformation, Pc)
            lower_date.Focus()
            Return False
        End If
        If Len(Trim(upper_date.Text)) = 0 Then
            MsgBox("Please enter a Date.", vbInformation, Pc)
            upper_date.Focus() : Return False
        End If
        Dt_Lower = Trim(lower_date.Text)
        Dt_Upper = Trim(upper_date.Text)
        Correct_Date_Order(Dt_Lower, Dt_Upper)
        'show correct swap and put in db date order
        lower_date.Text = Dt_Lower
        upper_date.Text = Dt_Upper
        Dt_Lower = DB_Date_Format(Dt_Lower)
        Dt_Upper = DB_Date_Format(Dt_Upper)
        Return True
    End Function
    ''' <summary>
    ''' Same as Fix_Dates without text boxes or empty checks.
    ''' </summary>
    Public Sub Fix_actual_Dates(ByRef Dt_Lower As String, ByRef Dt_Upper As String)
        Call Correct_Date_Order(Dt_Lower, Dt_Upper)
        Dt_Lower = DB_Date_Format(Dt_Lower)
        Dt_Upper = DB_Date_Format(Dt_Upper)
    End Sub
    Public Function Current_Long_Date_Time()
        Return Date.Now.ToShortTimeString & " " & Date.Now.ToLongDateString
    End Function
    Public Function Current_Short_Date_Time()
        Return Date.Now.ToShortTimeString & " " & Date.Now.ToString(Forced_Date_Format)
    End Function
    Public Function Convert_Short_Date_Time(tm As String)
        Dim dat As Date
        dat = tm
        Convert_Short_Date_Time = dat.ToString(Forced_Date_Format) & " (" & Convert.ToDateTime(tm).ToShortTimeString & ")"
    End Function
    Public Function Convert_Long_Date(tm As String)
        Convert_Long_Date = Convert.ToDateTime(tm).ToLongDateString()

    End Function

End Module
