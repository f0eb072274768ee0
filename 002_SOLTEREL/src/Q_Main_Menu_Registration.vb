''' <summary>
''' A registration dialog that shows the stored church name, serial and keys, checks them when Apply
''' is pressed, and writes the licence files. Load reads Church_Serial.dat into the four text boxes
''' and keeps copies in the mem_ fields and perm_key, then clears the change flag. Every key press
''' or text edit sets that flag. Apply closes at once only when the flag is clear and all four boxes
''' still match their loaded copies. Otherwise it checks the serial, the name and either the
''' temporary or the permanent key. It then rewrites Church_Serial.dat, Church.dat, Envelop.dat and
''' the start of Initial.Rec, and opens the matching follow-up dialog.
''' </summary>
Public Class Q_Main_Menu_Registration
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Close() ' closed, not disposed: Mono's modal loop waits forever on a dialog disposed from its own button
    End Sub

    ''' <summary>
    ''' Disposal happens here rather than at each Close call, so the Close button and both closing
    ''' paths in Apply all reach it the same way.
    ''' </summary>
    Private Sub Q_Main_Menu_Registration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The two scale calls wrap InitializeComponent, so the first runs before the controls exist
    ''' and the second runs after.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Set to 0 at the end of Load and to -1 by every key press or text change in the four boxes;
    ''' Apply takes its close-without-saving path only while it is 0.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' mem_cd, mem_church, mem_key and perm_key hold the trimmed values read at Load; Apply
    ''' compares them case-insensitively with the boxes, and Print refreshes the first three from
    ''' the boxes but leaves perm_key alone.
    ''' </summary>
    Dim mem_cd As String
    Dim loaded As Integer
    Dim mem_church As String
    Dim mem_key As String
    Dim perm_key As String
    Private Sub Q_Main_Menu_Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The file holds four lines in the order Apply writes them: name, serial, temporary
            ' key, permanent key. If the file is absent the boxes stay as designed and the copies
            ' stay unset.
            If System.IO.File.Exists(local_setting_path + "Church_Serial.dat") Then
                Dim dataFile = New System.IO.StreamReader(local_setting_path + "Church_Serial.dat")
                Me.c_name.Text = Trim(dataFile.ReadLine())
                Me.Serial.Text = Trim(dataFile.ReadLine())
                Me.reg_key.Text = Trim(dataFile.ReadLine())
                Me.permanent_key.Text = Trim(dataFile.ReadLine())
                dataFile.Close()
                dataFile.Dispose()
                mem_cd = Serial.Text
                mem_church = c_name.Text
                mem_key = reg_key.Text
                perm_key = permanent_key.Text
            End If

            ' The form is resized only when Edition_Mode is not 2, AlmeTec_Edition is 0 and no
            ' permanent key was stored. Top then moves by half the height change to keep the form
            ' centred, e.g. 500 to 573 moves it up about 36 pixels.
            If Edition_Mode <> 2 Then
                If AlmeTec_Edition = 0 Then
                    If Len(Trim(perm_key)) = 0 Then
                        Dim prevheight As Integer
                        prevheight = Me.Height
                        Me.Height = 573
                        Me.Top = Me.Top - ((Me.Height - prevheight) / 2)
                    End If
                End If
            End If
            ' Cleared last because filling the boxes above raises their TextChanged handlers,
            ' which set the flag.
            change = 0

        Catch ex As Exception
            err("Loading Main Menu Registration", ex, "", 0)
        End Try
    End Sub


    Private Sub btn_apply_Click(ByVal sender As System.Object, ByVal ze As System.EventArgs) Handles btn_apply.Click
        Try
            ' This shortcut needs an unedited form, a current Engraved_Name other than "Evaluation
            ' Edition", and all four trimmed boxes matching their loaded copies, ignoring case;
            ' any mismatch falls through to full validation.
            If change = 0 Then
                If Engraved_Name <> "Evaluation Edition" Then
                    If UCase(mem_cd) = UCase(Trim(Serial.Text)) Then
                        If UCase(mem_church) = UCase(Trim(c_name.Text)) Then
                            If UCase(mem_key) = UCase(Trim(reg_key.Text)) Then
                                If UCase(Me.perm_key) = UCase(Trim(permanent_key.Text)) Then
                                    Me.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Set before any check, so it stays 1 even when a check below returns early.
            pass1 = 1

            Dim Value As String
            Dim Church_Name As String
            Dim value_check As Integer

            Value = Trim(UCase(Serial.Text))
            Church_Name = Trim(c_name.Text)

            ' A result of -1 rejects the serial; the dialog stays open so the user can correct it.
            value_check = Test_Serial_Key(Value)
            If value_check = -1 Then
                value_check = MsgBox("This is not a correct Pastoral Care Serial Key, Please enter the serial key found inside the Pastoral Care box", vbInformation, "Pastoral Care")
                Exit Sub
            End If


            ' Value is already upper-cased, so any serial starting with a or A sets this. It is
            ' set before the name check and stays set even if a later check fails.
            If UCase(Left1(Value, 1)) = "A" Then
                AlmeTec_Edition = -1
            End If


            ' Measured on the untrimmed text, so 12 characters or fewer are refused. The engraving
            ' below strips 12 characters from the end before reading bit4, so it needs at least
            ' 13.
            If Len(c_name.Text) < 13 Then
                Beep()
                value_check = MsgBox("This is not a correct church name entered", vbInformation, Pc)
                Exit Sub
            End If


            Dim temp_value As Long
            Dim Full_Key As Integer
            ' A permanent key takes priority. Test_Full_Registration returning True means
            ' rejection. A temporary key is checked only when the permanent box is blank.
            If Len(Trim(permanent_key.Text)) > 0 Then

                If Test_Full_Registration(Church_Name,
                                          serial_number_b,
                                          Trim(permanent_key.Text)) = True Then
                    value_check = MsgBox("The Registration information entered is incorrect, please confirm you have the right information entered, all details including the church name must be entered exactly as was supplied from Pastoral Care with your full registration key sent back by email.", vbInformation, Pc)
                    Exit Sub
                End If
                Full_Key = -1
            Else
                ' The checksum is the sum of the character codes of the upper-cased, trimmed name,
                ' plus serial_number_b, the trimmed length and Temporary_Key_factor. For "ABC"
                ' that is 65+66+67 plus 3, which is 201 before the two factors are added.
                Church_Name = UCase(c_name.Text)
                For count = 1 To Len(Trim(Church_Name))
                    temp_value = temp_value + Asc(Mid(UCase(Trim(Church_Name)), count, 1))
                Next count
                temp_value = temp_value + serial_number_b
                temp_value = temp_value + Len(Trim(Church_Name))
                temp_value = temp_value + Temporary_Key_factor
                ' Val reads only the leading number in the box, so text with no leading digits
                ' counts as 0.
                If Val(reg_key.Text) <> temp_value Then
                    value_check = MsgBox("The Registration information entered is incorrect, please confirm you have the right information entered, all details including the church name must be entered exactly as was done when the registraion information was created", vbInformation, Pc)
                    Exit Sub
                End If
                Full_Key = 0
            End If

            Dim Key As String
            Dim perm_Key As String

            Dim name As String
            Dim cd As String

            Key = Trim(reg_key.Text)
            perm_Key = Trim(permanent_key.Text)
            name = Trim(c_name.Text)
            cd = Trim(Serial.Text)

            Dim temp_key As String
            Dim temp_perm_key As String
            temp_key = Key
            temp_perm_key = perm_Key

            ' Reached only after the serial, name and key checks have all passed.
            Engraved_Name = name


            ' Rewritten in the same four-line order that Load reads back.
            If System.IO.File.Exists(local_setting_path & "Church_Serial.dat") = True Then
                Kill(local_setting_path & "Church_Serial.dat")
            End If
            Dim dataFile = New System.IO.StreamWriter(local_setting_path & "Church_Serial.dat")
            dataFile.WriteLine(name)
            dataFile.WriteLine(cd)
            dataFile.WriteLine(temp_key)
            dataFile.WriteLine(temp_perm_key)
            dataFile.Close()
            dataFile.Dispose()


            Church_Name = Trim(name)

            ' The characters come from the trimmed name with case kept. Reading back from the end,
            ' bit1 to bit4 are the 1st, 4th, 7th and 13th characters; reading from the start, bit5
            ' to bit8 are the 1st, 5th, 8th and 13th. With exactly 13 characters, bit4 and bit5
            ' are both the first character and bit1 and bit8 are both the last.
            Value = name
            Dim len_value As Integer
            len_value = Len(Value)
            Dim temp_serial As String
            Dim bit1 As Integer
            Dim bit2 As Integer
            Dim bit3 As Integer
            Dim bit4 As Integer
            Dim bit5 As Integer
            Dim bit6 As Integer
            Dim bit7 As Integer
            Dim bit8 As Integer
            Dim bit9 As Integer

            temp_serial = Value

            bit1 = Asc(Right1(temp_serial, 1))
            temp_serial = Left1(temp_serial, Len(temp_serial) - 3)
            bit2 = Asc(Right1(temp_serial, 1))
            temp_serial = Left1(temp_serial, Len(temp_serial) - 3)
            bit3 = Asc(Right1(temp_serial, 1))
            temp_serial = Left1(temp_serial, Len(temp_serial) - 6)
            bit4 = Asc(Right1(temp_serial, 1))

            temp_serial = Value

            bit5 = Asc(Left1(temp_serial, 1))
            temp_serial = Right1(temp_serial, Len(temp_serial) - 4)
            bit6 = Asc(Left1(temp_serial, 1))
            temp_serial = Right1(temp_serial, Len(temp_serial) - 3)
            bit7 = Asc(Left1(temp_serial, 1))
            temp_serial = Right1(temp_serial, Len(temp_serial) - 5)
            bit8 = Asc(Left1(temp_serial, 1))


            Dim total1, total2 As Integer
            Dim seed1, seed2, seed3, seed4, seed5, seed6 As Integer
            temp_serial = Value
            ' Walks the name from its last character back to its first, summing every character
            ' code. Unlike the temporary-key checksum, case matters here.
            For count = 1 To Len(Value)
                bit9 = Asc(Right1(temp_serial, 1))
                total1 = total1 + bit9
                temp_serial = Left1(temp_serial, Len(temp_serial) - 1)
            Next count

            total1 = total1 - Church_Name_engraving_Factor
            seed1 = 64
            seed2 = 72
            seed3 = 25
            seed4 = 10
            seed5 = 120
            seed6 = 99

            ' The three seeds add up to 64+72+99 = 235. The name length and the eight raw bit
            ' values are added to that before the offsets below change them.
            total2 = seed1 + seed2 + seed6
            total2 = len_value + bit1 + bit2 + bit3 + bit4 + bit5 + bit6 + bit7 + bit8 + total2

            ' Applied only after total2 is fixed. A 13-character name, for example, stores -3
            ' here.
            len_value = len_value - 16
            bit1 = bit1 + 7
            bit2 = bit2 - 4
            bit3 = bit3 - 18
            bit4 = bit4 + 2
            bit5 = bit5 - 9
            bit6 = bit6 + 16
            bit7 = bit7 - 10
            bit8 = bit8 - 12


            ' The record layout follows this field assignment order. cdo15 repeats seed2.
            Dim name_engrave_struct As name_engrave
            With name_engrave_struct
                .cdo0 = seed1
                .cdo1 = seed2
                .cdo2 = len_value
                .cdo3 = bit1
                .cdo4 = bit2
                .cdo5 = bit3
                .cdo6 = seed3
                .cdo7 = seed4
                .cdo8 = bit4
                .cdo9 = bit5
                .cdo10 = bit6
                .cdo11 = bit7
                .cdo12 = seed5
                .cdo13 = bit8
                .cdo14 = total2
                .cdo15 = seed2
                .cdo16 = total1
                .cdo17 = seed6
            End With

            Value = Len(name_engrave_struct)


            ' Both files are deleted first. Random mode does not truncate an existing file, so
            ' without this, bytes from an older, longer file could remain.
            If System.IO.File.Exists(local_setting_path + "Church.dat") Then
                System.IO.File.Delete(local_setting_path + "Church.dat")
            End If
            If System.IO.File.Exists(local_setting_path + "Envelop.dat") Then
                System.IO.File.Delete(local_setting_path + "Envelop.dat")
            End If


            ' The record length is the structure's stored size, 18 Integers. File number 1 is
            ' closed right after writing because it is reused for Initial.Rec.
            FileOpen(1,
                     local_setting_path + "Church.dat",
                     OpenMode.Random,
                     OpenAccess.Write,
                     OpenShare.Default, Len(name_engrave_struct))

            FilePut(1, name_engrave_struct)
            FileClose(1)

            dataFile = New System.IO.StreamWriter(local_setting_path + "Envelop.dat")
            dataFile.WriteLine(Church_Name)
            dataFile.Close()
            dataFile.Dispose()

            ' Initial.Rec is not deleted. The Single written at byte position 1 replaces only the
            ' first four bytes and keeps the rest of the file.
            FileOpen(1,
                     Local_Path + "Local_Settings\Initial.Rec",
                     OpenMode.Binary,
                     OpenAccess.Write)
            ' prevheight is reused here to hold the edition value, which comes from
            ' Edition_Permanent or Edition_Temporary as chosen by Full_Key.
            Dim prevheight As Single


            If Full_Key = -1 Then
                prevheight = Edition_Permanent
            Else
                prevheight = Edition_Temporary
            End If

            FilePut(1, prevheight, 1)
            FileClose(1)
            ' ShowDialog blocks, so the follow-up dialog is closed before the edition flag is set
            ' and this form closes.
            If Full_Key = -1 Then
                M_Full_Registration.ShowDialog()
                temp_edition_active = 0
                Me.Close()
            Else
                N_Temporary_Registration.ShowDialog()
                temp_edition_active = -1
                Me.Close()
            End If
        Catch ex As Exception

            err("Main Menu Registration", ex, "", 0)

        End Try

    End Sub

    Private Sub Btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Print.Click
        ' The error trap is armed only when Developer_Edition is 0. Otherwise an exception leaves
        ' this handler. When armed, an error jumps to the empty label at the end and the handler
        ' ends silently.
        If Developer_Edition = 0 Then On Error GoTo err

        CursorBusy()

        ' These copies come from the live boxes, but the key lines below use perm_key, which still
        ' holds the value read at Load.
        mem_cd = Serial.Text
        mem_church = c_name.Text
        mem_key = reg_key.Text

        Dim my_Text As String
        my_Text = ""
        my_Text = my_Text + " " + vbCrLf
        my_Text = my_Text + "                   <B>" & Pc & " Registration Information</B>" + vbCrLf
        my_Text = my_Text + "" + vbCrLf
        my_Text = my_Text + "<B>Serial Number : </B>" & mem_cd & vbCrLf
        my_Text = my_Text + "<B>Church Engraved Name : </B>" & mem_church & vbCrLf
        ' Only one key line appears: the temporary key when no permanent key was loaded, or the
        ' permanent key when one was.
        If Len(Trim(perm_key)) = 0 Then
            If Len(Trim(mem_key)) > 0 Then
                my_Text = my_Text + "<B>Temporary Registration Key : </B>" & mem_key & vbCrLf
            End If
        End If
        If Len(Trim(perm_key)) > 0 Then
            my_Text = my_Text + "<B>Permanent Registration Key : </B>" & perm_key & vbCrLf
        End If
        my_Text = my_Text + "" + vbCrLf
        my_Text = my_Text + "This Registration information is to be kept in a safe place." + vbCrLf
        my_Text = my_Text + "" + vbCrLf

        my_Text = my_Text + "If you are installing Pastoral Care on multiple computers within your church then once each program is installed and run an option will be given to choose ‘Enter Existing Registration’  choose this option and enter the above registration details to activate the program." + vbCrLf
        my_Text = my_Text + "" + vbCrLf

        Dim PrintString As New TextPrint(my_Text)
        PrintString.Font = New Font("Times New Roman", 12)
        PrintString.Print()

        CursorFree()
        Exit Sub
err:

    End Sub


    ''' <summary>
    ''' Enter moves focus forward through the cycle Serial, name, temporary key, permanent key, back
    ''' to Serial; Escape moves it backwards. The other three key handlers follow the same pattern.
    ''' </summary>
    Private Sub Serial_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Serial.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(13)) Then
            c_name.Focus()
        End If
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(27)) Then
            permanent_key.Focus()
        End If
        ' Set for every key, including Enter and Escape, so just moving between fields stops
        ' Apply's close-without-saving path.
        change = (-1)
    End Sub

    Private Sub Serial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Serial.TextChanged
        change = (-1)
    End Sub


    Private Sub c_name_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c_name.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(13)) Then
            reg_key.Focus()
        End If
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(27)) Then
            Serial.Focus()
        End If
        change = (-1)
    End Sub

    Private Sub c_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_name.TextChanged
        change = (-1)
    End Sub

    Private Sub permanent_key_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles permanent_key.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(13)) Then
            Serial.Focus()
        End If
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(27)) Then
            reg_key.Focus()
        End If
        change = (-1)
    End Sub

    Private Sub permanent_key_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles permanent_key.TextChanged
        change = (-1)
    End Sub

    Private Sub reg_key_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles reg_key.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(13)) Then
            permanent_key.Focus()
        End If
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(27)) Then
            c_name.Focus()
        End If
        change = (-1)
    End Sub

    Private Sub reg_key_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reg_key.TextChanged
        change = (-1)
    End Sub

    ''' <summary>
    ''' FilePut writes these 18 Integers as one fixed-length record in field order, so adding,
    ''' removing or reordering fields changes the bytes written to Church.dat.
    ''' </summary>
    Public Structure name_engrave
        Public cdo0 As Integer
        Public cdo1 As Integer
        Public cdo2 As Integer
        Public cdo3 As Integer
        Public cdo4 As Integer
        Public cdo5 As Integer
        Public cdo6 As Integer
        Public cdo7 As Integer
        Public cdo8 As Integer
        Public cdo9 As Integer
        Public cdo10 As Integer
        Public cdo11 As Integer
        Public cdo12 As Integer
        Public cdo13 As Integer
        Public cdo14 As Integer
        Public cdo15 As Integer
        Public cdo16 As Integer
        Public cdo17 As Integer
    End Structure

End Class
