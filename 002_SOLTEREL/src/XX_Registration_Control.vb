''' <summary>
''' Decides at startup which registration state the program runs in, and enforces it.
''' Setup_Registration_Edition_Mode is the entry point: it branches on the global Edition_Mode,
''' reads the installed state through Find_Current_Initial_Mode, and otherwise walks the user
''' through a chain of dialogs that report each choice back in the shared pass1 variable. The
''' installed state is read from Initial.Rec, the serial and name from Church_Serial.dat, and a name
''' checksum from Church.dat and Envelop.dat; any failed check shows a message and ends the process
''' with End. The test functions return True when the data fails, while the Validate functions
''' return True on a match.
''' </summary>
Module XX_Registration_Control
    ''' <summary>
    ''' Returns True when ky does not match the key built from tl and sr, and False when it matches.
    ''' Example: for tl "AB" the sum is (65+66)*Permanent_multiplying_factor + sr + 2 +
    ''' Permanent_Key_factor, and that number is prefixed with three letters taken from tl.
    ''' </summary>
    Function Test_Full_Registration(ByVal tl As String, ByVal sr As Long, ByVal ky As String)
        Dim x As Integer
        Dim ST1 As String
        Dim ST2 As String
        Dim ST3 As String
        Dim fact As Long

        fact = 0

        ' Each character is taken from the trimmed, upper-cased text, so case and surrounding
        ' spaces in tl do not change the sum.
        For x = 1 To Len(Trim(tl))
            fact = fact + Asc((Mid(UCase(Trim(tl)), x, 1))) * Permanent_multiplying_factor
        Next


        fact = fact + sr
        fact = fact + Len(Trim(tl)) + Permanent_Key_factor


        ' The letters come from the untrimmed tl at positions 9, 5 and 2, so leading spaces shift
        ' them. Only a literal space is replaced by the default letter; a position past the end
        ' yields an empty string. The only caller first requires at least 13 characters.
        ST1 = UCase(Mid(tl, 9, 1))
        If ST1 = " " Then ST1 = "D"

        ST2 = UCase(Mid(tl, 5, 1))
        If ST2 = " " Then ST2 = "P"

        ST3 = UCase(Mid(tl, 2, 1))
        If ST3 = " " Then ST3 = "R"


        ' Str puts a leading space before a positive number, so Trim is needed before the digits
        ' are joined to the letters. The comparison ignores case.
        If UCase(ST1 + ST2 + ST3 + Trim(Str(fact))) <> UCase(ky) Then
            Test_Full_Registration = True


            Exit Function
        End If
        Test_Full_Registration = False


    End Function




    Sub Setup_Registration_Edition_Mode()
        ' Any exception from the dialogs or checks below is reported through Startup_Error_Catch
        ' rather than raised to the caller.
        Try

            If dont_load_registration_again = True Then
                Exit Sub

            End If


            ' Modes 2 and 4 run as evaluation. With Cloud_Active, the exit comes before the entry
            ' count and before Restart_Program and Engraved_Name are set.
            If Edition_Mode = 2 Or Edition_Mode = 4 Then
                If Dont_Reload_evaluation_window = False Then
                    If Edition_Mode = 4 Then
                        U_Dorranor.ShowDialog()
                    End If
                    If Cloud_Active = True Then Exit Sub


                    R_Internet_Evaluation.ShowDialog()

                    ' Allows 20 counted runs before saving is blocked; see
                    ' check_how_many_times_entry_limit_used.
                    Entry_limit = 20
                    check_how_many_times_entry_limit_used()

                End If

                Restart_Program = 8
                Engraved_Name = "Evaluation Edition"
                Exit Sub

            End If

            ' Find_Current_Initial_Mode may be called twice here, and each call rereads
            ' Initial.Rec. If the file is missing or its value is not recognised, the call ends
            ' the process. So reaching label 10 means it returned 1, the new-install state.
            If Edition_Mode = 1 Or Edition_Mode = 3 Then
                If Find_Current_Initial_Mode() = 2 Then
                    check_how_many_times_used_temp_key()

                    Get_Registration_Name()
                    Exit Sub

                End If

                If Find_Current_Initial_Mode() = 3 Then
                    Get_Registration_Name()

                    Exit Sub

                End If


10:             If Edition_Mode = 1 Then
                    ' In cloud mode a new install is switched to evaluation without showing any
                    ' dialog.
                    If Cloud_Active = True Then
                        Edition_Mode = 2

                        Exit Sub

                    End If

                    A_Startup_Mode.ShowDialog()
                    ' The evaluation branch sets the same state as modes 2 and 4 and also sets
                    ' load_in_evaluation. Any other pass1 value falls through to the registration
                    ' options at label 20.
                    If pass1 = 1 Then
                        R_Internet_Evaluation.ShowDialog()
                        Entry_limit = 20
                        check_how_many_times_entry_limit_used()
                        load_in_evaluation = True
                        Restart_Program = 8
                        Engraved_Name = "Evaluation Edition"
                        Edition_Mode = 2
                        Exit Sub
                    End If
                End If

                If Edition_Mode = 3 Then ' web purchase
                    S_Web_Purchase_Intro.ShowDialog()

                    ' A web purchase with pass1 = 2 runs with a 50-entry limit. Any other result
                    ' falls through to the registration options.
                    If pass1 = 2 Then
                        Entry_limit = 50

                        check_how_many_times_entry_limit_used()


                        Exit Sub
                    End If

                End If


20:             B_Registration_Option.ShowDialog()
                If pass1 = 3 Then
                    GoTo 10
                End If

                If pass1 = 1 Then ' regestration 
                    ' If this dialog leaves pass1 at any value other than 3, that value is still
                    ' tested by the pass1 = 2 check below before the serial dialog runs.
                    C_New_Registration_Message.ShowDialog()
                    If pass1 = 3 Then
                        GoTo 20
                    End If
                End If


                If pass1 = 2 Then 'APP KEY
                    L_Existing_Registration.ShowDialog()
                    If pass1 = 3 Then
                        GoTo 20
                    Else
                        Exit Sub
                    End If

                End If

30:             D_Registration_Serial.ShowDialog()

                If pass1 = 3 Then

                    GoTo 20
                End If

                ' The second character of the serial entered in D_Registration_Serial marks an
                ' upgrade, and upgrades need the extra validation dialogs.
                If UCase(Mid1(Serial_Number, 2, 1)) = "U" Then
                    P_Valiadate_Upgrade_Progress.ShowDialog()

                    ' E_Upgrade_Validate is shown only when the progress dialog leaves pass1 at 0.
                    ' Choosing Back there returns to serial entry.
                    If pass1 = 0 Then
                        E_Upgrade_Validate.ShowDialog()
                        If pass1 = 3 Then
                            GoTo 30
                        End If
                    End If
                End If

                F_Church_Name.ShowDialog()
                If pass1 = 3 Then
                    GoTo 30
                End If

                ' These last two dialogs run with no check of pass1, so after the church name step
                ' the registration always completes.
                G_Temporary_Registration.ShowDialog()
                H_Final_Process.ShowDialog()
            End If

        Catch ex As Exception
            Startup_Error_Catch("Setup Registration Edition Mode", ex)
        End Try

    End Sub
    ''' <summary>
    ''' Layout of the single Random-mode record in Church.dat: 18 Integer fields read in declaration
    ''' order. Reordering or retyping a field changes the record length Len(reg) and the meaning of
    ''' every stored value.
    ''' </summary>
    Structure name_engrave
        Dim cdo0 As Integer
        Dim cdo1 As Integer
        Dim cdo2 As Integer
        Dim cdo3 As Integer
        Dim cdo4 As Integer
        Dim cdo5 As Integer
        Dim cdo6 As Integer
        Dim cdo7 As Integer
        Dim cdo8 As Integer
        Dim cdo9 As Integer
        Dim cdo10 As Integer
        Dim cdo11 As Integer
        Dim cdo12 As Integer
        Dim cdo13 As Integer
        Dim cdo14 As Integer
        Dim cdo15 As Integer
        Dim cdo16 As Integer
        Dim cdo17 As Integer

    End Structure

    ''' <summary>
    ''' Reads the stored check values and the registered name, then verifies four checksums linking
    ''' them. Any mismatch ends the program. A missing or unreadable file raises an exception that
    ''' goes to Error_Control.err and does not end the program.
    ''' </summary>
    Sub Get_Registration_Name()
        Dim reg As name_engrave


        Try
            ' File number 1 is shared by every routine in this module, so none of them may run
            ' while another has file 1 open.
            FileOpen(1, local_setting_path + "Church.dat", OpenMode.Random, OpenAccess.Read, , Len(reg))
            FileGet(1, reg)
            FileClose(1)


            Dim lname As String


            Dim FilN As String

            FilN = local_setting_path + "Envelop.dat"
            Dim objReader As New System.IO.StreamReader(FilN)

            ' Only the first line of Envelop.dat is used as the name.
            lname = Trim(objReader.ReadLine())

            objReader.Close()
            objReader.Dispose()


            Dim c0, c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13, c14, c15, c16, c17 As Integer


            c0 = reg.cdo0
            c1 = reg.cdo1
            c2 = reg.cdo2
            c3 = reg.cdo3
            c4 = reg.cdo4
            c5 = reg.cdo5
            c6 = reg.cdo6
            c7 = reg.cdo7
            c8 = reg.cdo8
            c9 = reg.cdo9
            c10 = reg.cdo10
            c11 = reg.cdo11
            c12 = reg.cdo12
            c13 = reg.cdo13
            c14 = reg.cdo14
            c15 = reg.cdo15
            c16 = reg.cdo16
            c17 = reg.cdo17

            Dim s As Integer
            Dim cc As Integer = 0

            Dim Ichar As Integer
            Dim tc As Integer

            Dim nval As String

            ' Fixed offsets are applied to some stored fields before the comparisons. The same
            ' adjusted values are used in the length check and in the final sum check.
            c2 = c2 + 16 : c3 = c3 - 7
            c4 = c4 + 4 : c5 = c5 + 18
            c8 = c8 - 2 : c9 = c9 + 9
            c10 = c10 - 16 : c11 = c11 + 10
            c13 = c13 + 12

            nval = Trim(lname)

            ' The first check requires six unadjusted fields to add up to a fixed total.
            If c0 + c15 + c6 + c7 + c12 + c17 <> 390 Then
15970:          cc = 1
            End If

15980:      If Len(Trim(lname)) <> c2 Then

15990:          cc = 1
            End If

16000:      For s = 1 To Len(Trim(lname))

                Ichar = Asc(Microsoft.VisualBasic.Right(nval, 1))

                tc = tc + Ichar

                nval = Microsoft.VisualBasic.Left(nval, Len(nval) - 1)
            Next


            ' The stored c16 plus Church_Name_engraving_Factor must equal that character sum.
            c16 = c16 + Church_Name_engraving_Factor
            If c16 <> tc Then
16080:          cc = 1
            End If


16090:      If c2 + c3 + c4 + c5 + c8 + c9 + c10 + c11 + c13 + c0 + c15 + c17 <> c14 Then
16100:          cc = 1
            End If


16110:      If cc = 1 Then
                ' End stops the process at once, with no further handlers or cleanup.
                MsgBox(Pc + "'s security protection has been tampered with, ACCESS IS DENIED, ( Area 2 )" + vbCr + vbCr + "Reinstall original program and enter your registration details again to fix this problem, installing the program again will not remove any of your valuable church data.", MsgBoxStyle.Information, "Security Protection")

                End

            End If

        Catch ex As Exception
            Error_Control.err("Getting Registration Name", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Counts one more run against Entry_limit in the booked_out_code field of Tbl_startup. Example
    ''' with a limit of 20: a stored 19 becomes 20 and is saved, but a stored 20 gives 21, which
    ''' blocks saving and sets evaluation.
    ''' </summary>
    Sub check_how_many_times_entry_limit_used()

        OpenSE("Tbl_startup")

        Dim cva As Integer = ViewSE("booked_out_code", New Integer)

        cva = cva + 1

        ' Over the limit, the exit comes before EditSE, so the stored count stops at the limit and
        ' the run stays blocked each time afterward.
        If cva > Entry_limit Then
            Splash.Dispose()
            If Edition_Mode = 3 Then
                MsgBox("You have used Pastoral Care at least fifty times, this program needs to be activated with the serial number that was sent via email. You are now unable to save any data until the program is activated", MsgBoxStyle.Information, Pc)
            Else

                MsgBox("You have used Pastoral Care at least twenty times for evaluation, you are now unable to save any data until you purchase the full program", MsgBoxStyle.Information, Pc)
            End If
            evaluation = True


            Exit Sub

        End If

        EditSE("booked_out_code", New Integer, cva)
        SaveSE()

    End Sub
    ''' <summary>
    ''' Same counting scheme as the entry limit, but it uses the follow_up field and the
    ''' Amount_Temp_Key_Can_Be_Used limit. Once that limit is passed, the expired dialog is shown
    ''' and the stored count stops rising.
    ''' </summary>
    Sub check_how_many_times_used_temp_key()

        OpenSE("Tbl_startup")

        Dim cva As Integer = ViewSE("follow_up", New Integer)

        cva = cva + 1

        If cva > Amount_Temp_Key_Can_Be_Used Then
            O_Temp_Registration_Expired.ShowDialog()
            evaluation = True

            Exit Sub

        End If

        EditSE("follow_up", New Integer, cva)

        SaveSE()

    End Sub
    ''' <summary>
    ''' Returns 1, 2 or 3 for the new, temporary and permanent states. A missing file, an unknown
    ''' value or any runtime error ends the program instead of returning.
    ''' </summary>
    Function Find_Current_Initial_Mode() As Integer
        ' With this handler active, errors raised inside the serial checks called below also come
        ' here. Resume 10 clears the error before the tamper message is shown.
        On Error GoTo 20

        If My.Computer.FileSystem.FileExists(Local_Path + "Local_Settings\Initial.Rec") Then

            Dim Ch As Single

            FileOpen(1, Local_Path + "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Read)
            ' Reads one Single from byte 1 of Initial.Rec and compares it with the Edition_
            ' constants.
            FileGet(1, Ch, 1)
            FileClose(1)


            If Ch = Edition_New Then
                Find_Current_Initial_Mode = 1
                Exit Function
            End If

            If Ch = Edition_Temporary Then
                ' temp_edition_active is set before the serial test, so it remains set even when
                ' the test fails and the program ends.
                temp_edition_active = True
                If test_serial_number() = True Then
                    MsgBox("The Registration of this edition has been tampered with. Pastoral Care needs to be reinstalled on this work station then the registration information needs to be entered again. Reinstalling Pastoral Care will not affect any church data entered." + vbCr + vbCr + "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
                    End
                End If

                Find_Current_Initial_Mode = 2
                Exit Function
            End If

            If Ch = Edition_Permanent Then
                If test_permananent_serial() = True Then
                    MsgBox("The Registration of this edition has been tampered with. Pastoral Care needs to be reinstalled on this work station then the registration information needs to be entered again. Reinstalling Pastoral Care will not affect any church data entered." + vbCr + vbCr + "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
                    End
                End If

                Find_Current_Initial_Mode = 3
                Exit Function
            End If

        End If
        ' Control reaches here only when no edition value matched or the file is missing, and both
        ' cases end the program.
        GoTo 10

20:     Resume 10

10:     MsgBox("The current edition of Pastoral Care has been tampered with. You must reinstall Pastoral Care to fix this problem", MsgBoxStyle.Information, Pc)

        End

    End Function

    ''' <summary>
    ''' Returns True only when Church_Serial.dat exists and its serial fails Test_Serial_Key; a
    ''' missing file passes. The result is an Integer, so True is stored as -1 and still equals True
    ''' for callers.
    ''' </summary>
    Function test_serial_number() As Integer

        If System.IO.File.Exists(local_setting_path + "Church_Serial.dat") Then

            Dim FilN As String


            FilN = local_setting_path + "Church_Serial.dat"

            Dim objReader As New System.IO.StreamReader(FilN)
            Dim Name As String


            Name = Trim(objReader.ReadLine())
            ' The serial goes into the global Serial_Number, which later code reads. The third and
            ' fourth lines are read and discarded.
            Serial_Number = Trim(objReader.ReadLine())
            Trim(objReader.ReadLine())
            Trim(objReader.ReadLine())


            Engraved_Name = Name

            ' A serial starting with "A" also turns on the edition flag tested here.
            If UCase(Left1(Serial_Number, 1)) = "A" Then
                Salvation_Army_Edition = True

            End If

            objReader.Close()
            objReader.Dispose()

            If Test_Serial_Key(Serial_Number) = True Then
                test_serial_number = True
                Exit Function

            End If
        End If

        test_serial_number = False

    End Function

    ''' <summary>
    ''' Permanent installs need all four lines of Church_Serial.dat. Unlike the temporary check, a
    ''' missing file counts as a failure here.
    ''' </summary>
    Function test_permananent_serial() As Integer

        If System.IO.File.Exists(local_setting_path + "Church_Serial.dat") Then

            Dim FilN As String


            FilN = local_setting_path + "Church_Serial.dat"

            Dim objReader As New System.IO.StreamReader(FilN)
            Dim Name, regis As String

            Name = Trim(objReader.ReadLine())
            Serial_Number = Trim(objReader.ReadLine())
            Trim(objReader.ReadLine())

            regis = Trim(objReader.ReadLine())

            Engraved_Name = Name

            If UCase(Left1(Serial_Number, 1)) = "A" Then
                Salvation_Army_Edition = True

            End If

            ' One fixed serial is refused outright, and the program ends.
            If UCase(Serial_Number) = "RF51Y89A768K" Then ' This serial number was made only for demonstrating evaluation copies. So disable it when being used
                MsgBox("The serial number entered into this edition was a temporary evaluation one used for sales evaluation. Please contact our Help Desk to arrange a permanent registration at www.helpdesk.example" + Carriage_R_D + "Pastoral Care is now going to shutdown", MsgBoxStyle.Information, Pc)

                End

                Exit Function
            End If

            objReader.Close()
            objReader.Dispose()

            ' Test_Serial_Key must run first because it sets serial_number_b, which the full
            ' registration check below uses. That value is always set whenever Test_Serial_Key
            ' returns False.
            If Test_Serial_Key(Serial_Number) = True Then
                test_permananent_serial = True
                Exit Function

            End If


            ' An empty registration key or a name shorter than 13 characters fails before the key
            ' is compared. This also ensures Test_Full_Registration can take characters 2, 5 and 9
            ' from the name.
            If Len(Trim(regis)) = 0 Then

                test_permananent_serial = True

                Exit Function
            End If


            If Len(Name) < 13 Then
                test_permananent_serial = True
                Exit Function
            End If


            If Test_Full_Registration(Name, serial_number_b, Trim(regis)) = True Then
                test_permananent_serial = True
            Else
                test_permananent_serial = False
            End If

            Exit Function
        End If

        test_permananent_serial = True


    End Function
    ''' <summary>
    ''' Two-Double record read from the older Initial.rec layout by Validate_PC10 and Validate_PC11.
    ''' </summary>
    Structure disk_setup
        Dim edition As Double
        Dim distributer As Double
    End Structure


    ''' <summary>
    ''' Returns True when AA fails any rule and False only when every rule passes. It sets
    ''' Cd_Serial_Number and PassA, and sets serial_number_b once the format checks pass. Rules: a
    ''' first letter of R, S, C, U or A; a second letter of U or F; exactly 12 characters; a number
    ''' built from the digits; two letters from AccArr; and a check letter.
    ''' </summary>
    Function Test_Serial_Key(ByVal AA As String) As Integer
        Cd_Serial_Number = AA

        PassA = ""
        Dim legacy As Integer = 0

        If UCase(Left(AA, 1)) = "R" Then legacy = 1
        If UCase(Left(AA, 1)) = "S" Then legacy = 1
        If UCase(Left(AA, 1)) = "C" Then legacy = 1
        If UCase(Left(AA, 1)) = "U" Then legacy = 1
        If UCase(Left(AA, 1)) = "A" Then legacy = 1


        If legacy = 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        legacy = 0

        If UCase(Mid(AA, 2, 1)) = "U" Then
            legacy = 1
            PassA = "U"
        End If

        If UCase(Mid(AA, 2, 1)) = "F" Then
            legacy = 1
            PassA = "F"

        End If

        If legacy = 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        If Len(AA) <> 12 Then
            Test_Serial_Key = True
            Exit Function
        End If
        Dim ab As String

        ' The last character is the check letter, and the character before it becomes the digit i.
        ab = UCase(Right(AA, 1))
        AA = Left1(AA, Len(AA) - 1)


        Dim i As Integer

        i = CInt(Val(Right1(AA, 1)))

        ' If Left1, Mid1 and Right1 take characters like Left, Mid and Right, then AA is now
        ' original characters 3 to 11. Se is then characters 3-4, 6-7 and 9-11, and Scha and Schb
        ' are characters 5 and 8.
        AA = Right1(AA, Len(AA) - 2)


        Dim Se As String = Left1(AA, 2) + Mid1(AA, 4, 2) + Right1(AA, 3)
        Dim Scha, Schb As String

        Scha = UCase(Mid1(AA, 3, 1))
        Schb = UCase(Mid1(AA, 6, 1))

        Dim ser_number As Single

        ' Val reads digits only up to the first non-digit. Seven digits fit exactly in a Single,
        ' because every integer below 16777216 has an exact Single value.
        serial_number_b = CLng(Val(Se))
        ser_number = serial_number_b
        Dim st_n As String
        Dim two As Single = ser_number / 2
        st_n = Str(ser_number)
        st_n = Str(two)
        ' Str always uses a period, so a period in the quotient means the division is not exact.
        ' Together, the checks by 2, 8, 6 and 321 require a multiple of 2568, the least common
        ' multiple of 8, 6 and 321.
        If InStr(1, st_n, ".") > 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        Dim four As Single = ser_number / 8
        st_n = Str(ser_number)
        st_n = Str(four)
        If InStr(1, st_n, ".") > 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        Dim six As Single = ser_number / 6
        st_n = Str(ser_number)
        st_n = Str(six)
        If InStr(1, st_n, ".") > 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        Dim kilo As Single = ser_number / 321
        st_n = Str(ser_number)
        st_n = Str(kilo)
        If InStr(1, st_n, ".") > 0 Then
            Test_Serial_Key = True
            Exit Function
        End If


        Dim AccArr(10) As String
        Dim legacy_bl As Integer
        Dim j As Integer

        AccArr(0) = "B"
        AccArr(1) = "V"
        AccArr(2) = "S"
        AccArr(3) = "A"
        AccArr(4) = "H"
        AccArr(5) = "K"
        AccArr(6) = "C"
        AccArr(7) = "E"
        AccArr(8) = "X"
        AccArr(9) = "Y"
        AccArr(10) = "U"

        legacy_bl = 0
        For j = 0 To 10
            ' Assigning True stores -1, so legacy_bl is nonzero whenever a match was found.
            If Scha = AccArr(j) Then legacy_bl = True : Exit For
        Next

        If legacy_bl = 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        legacy_bl = 0
        For j = 0 To 10
            If Schb = AccArr(j) Then legacy_bl = True : Exit For
        Next

        If legacy_bl = 0 Then
            Test_Serial_Key = True
            Exit Function
        End If

        ' The check letter is i+2 letters after "A". Example: i = 3 gives Chr(65 + 5) = "F". A
        ' non-digit gives i = 0 and so "C".
        If ab <> Chr(Asc("A") + i + 2) Then
            Test_Serial_Key = True
            Exit Function
        End If


        ' Upgrade serials (U) need a number of at least 9000000, and full serials (F) need at most
        ' 9000000; exactly 9000000 passes both.
        If serial_number_b < 9000000 AndAlso PassA = "U" Then
            Test_Serial_Key = True
            Exit Function
        End If


        If serial_number_b > 9000000 AndAlso PassA = "F" Then
            Test_Serial_Key = True
            Exit Function
        End If


        Test_Serial_Key = False


    End Function

    ''' <summary>
    ''' Looks for a matching Initial.rec under the version 12 and then the version 13 data folders
    ''' on local_data_drive. It sets the global Validate_Path before each call, because the Validate
    ''' functions read it.
    ''' </summary>
    Function validate_previous_edition() As Integer

        Validate_Path = local_data_drive + "\Pastoral_Care_12_Data\"
        If Validate_PC12() = True Then
            validate_previous_edition = True
            Exit Function

        End If


        Validate_Path = local_data_drive + "\Pastoral_Care_13_Data\"
        If Validate_PC13() = True Then
            validate_previous_edition = True
            Exit Function

        End If

        validate_previous_edition = False

    End Function

    Function Validate_PC10() As Integer
        Dim st As String
        Dim Result As disk_setup

        Try
            ' Data folders for the same version keep Initial.rec under Local_Settings, and other
            ' paths keep it at their root.
            If InStr(1, Validate_Path, "10_Data") > 0 Then
                st = Validate_Path + "Local_Settings\Initial.rec"
            Else

                st = Validate_Path + "Initial.rec"
            End If

            If System.IO.File.Exists(st) Then
                FileOpen(1, st, OpenMode.Random, OpenAccess.Read, , Len(Result))
                FileGet(1, Result, )
                FileClose(1)
                ' Only the edition field of the first record is compared with the fixed value. A
                ' read error returns False.
                If Result.edition = 51426789115281 Then Validate_PC10 = True : Exit Function
                Validate_PC10 = False

            Else
                Validate_PC10 = False

            End If
        Catch ex As Exception
            Validate_PC10 = False
            Exit Function
        End Try

    End Function
    Function Validate_PC11() As Integer
        Dim st As String
        Dim Result As disk_setup


        Try

            If InStr(1, Validate_Path, "11_Data") > 0 Then
                st = Validate_Path + "Local_Settings\Initial.rec"
            Else
                st = Validate_Path + "Initial.rec"
            End If
            If System.IO.File.Exists(st) Then
                ' The file is read as one disk_setup record, and only its edition field is tested
                ' against the fixed value.
                FileOpen(1, st, OpenMode.Random, OpenAccess.Read, , Len(Result))
                FileGet(1, Result, )
                FileClose(1)

                If Result.edition = 51247835642134 Then Validate_PC11 = True : Exit Function
                Validate_PC11 = False

            Else
                Validate_PC11 = False

            End If
        Catch ex As Exception
            Validate_PC11 = False
            Exit Function

        End Try

    End Function
    Function Validate_PC12() As Integer
        Dim st As String

        Dim Result As Single


        Try
            If InStr(1, Validate_Path, "12_Data") > 0 Then
                st = Validate_Path + "Local_Settings\Initial.rec"

            Else
                st = Validate_Path + "Initial.rec"
            End If


            If System.IO.File.Exists(st) Then

                FileOpen(1, st, OpenMode.Binary, OpenAccess.Read)
                ' These later versions store a single Single at byte 1 instead of a disk_setup
                ' record.
                FileGet(1, Result, 1)
                FileClose(1)
                ' The literal is rounded to the nearest Single, and the value read is compared
                ' against that rounded number.
                Dim cv As Single = 23132977000000

                If Result = cv Then

                    Validate_PC12 = True
                    Exit Function

                End If

                Validate_PC12 = False

            Else
                Validate_PC12 = False

            End If
        Catch ex As Exception
            Validate_PC12 = False
            Exit Function
        End Try
    End Function
    Function Validate_PC13() As Integer
        Dim st As String

        Dim Result As Single

        Try
            If InStr(1, Validate_Path, "13_Data") > 0 Then
                st = Validate_Path + "Local_Settings\Initial.rec"
            Else

                st = Validate_Path + "Initial.rec"
            End If

            If System.IO.File.Exists(st) Then

                ' Same binary read of one Single at byte 1 as Validate_PC12, compared with this
                ' version's constant.
                FileOpen(1, st, OpenMode.Binary, OpenAccess.Read)

                FileGet(1, Result, 1)

                FileClose(1)

                Dim cv As Single = 51028645000000

                If Result = cv Then

                    Validate_PC13 = True

                    Exit Function

                End If


                Validate_PC13 = False

            Else

                Validate_PC13 = False

            End If
        Catch ex As Exception
            Validate_PC13 = False
            Exit Function
        End Try
    End Function
End Module
