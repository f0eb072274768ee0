' Registers an installation from a serial number, a church name and either a permanent key or a
' temporary registration key. The Continue handler runs its checks in a fixed order: serial, name
' length, then the key. Only when all pass does it write Church_Serial.dat, Church.dat,
' Envelop.dat and an edition value in Initial.Rec. It also copies the key values into shared
' fields such as Startup_Shutdown.key_name and Engraved_Name, then opens the permanent or
' temporary follow-up dialog. The key-press handlers let Enter and Escape move focus through the
' four input boxes.
Imports System.IO

Public Class L_Existing_Registration
    ''' <summary>
    ''' Stores 3 in the shared pass1 before closing, without writing any registration files.
    ''' </summary>
    Private Sub btn_Return_Click(sender As Object, e As EventArgs) Handles btn_Return.Click
        pass1 = 3
        Close()
    End Sub

    ''' <summary>
    ''' Any failed check shows a message and exits before a file is touched, so a rejected entry
    ''' leaves the existing registration files as they were.
    ''' </summary>
    Private Sub btn_continue_Click(sender As Object, ze As EventArgs) Handles btn_continue.Click
        Try
            Dim serial_entered As String
            Dim church_entered As String
            Dim counter As Integer
            Dim finalnum As Long
            Dim full_registration As Integer
            Dim key_name As String
            Dim key_cd_serial As String
            Dim key_key As String
            Dim perm_key_text As String
            Dim name_text As String
            Dim name_length As Integer
            Dim work_name As String
            Dim end_char1 As Integer
            Dim end_char2 As Integer
            Dim end_char3 As Integer
            Dim end_char4 As Integer
            Dim start_char1 As Integer
            Dim start_char2 As Integer
            Dim start_char3 As Integer
            Dim start_char4 As Integer
            Dim letter_value As Integer
            Dim hashcode As Integer
            Dim letter As Integer
            Dim last_letter As Integer
            Dim tax_code As Integer
            Dim character1 As Integer
            Dim character2 As Integer
            Dim character3 As Integer
            Dim constant_total As Integer
            Dim check_total As Integer

            ' The trimmed serial is written back to the box so the user sees the cleaned value.
            Serial.Text = Trim$(Serial.Text)

            serial_entered = Trim$(UCase$(Serial.Text))  ' This is the temporary serial number given by email
            church_entered = Trim$(c_name.Text)  ' This is the church name as entered with the serial number

            If Test_Serial_Key(serial_entered) = -1 Then
                MsgBox("You have not enetered a correct Pastoral Care serial number, Please enter the serial number found inside the Pastoral Care box.", 64, Pc)
                Exit Sub
            End If

            ' The flag is only ever set to -1 here and never cleared, so it stays set for the rest
            ' of the session once an "A" serial has been entered.
            If UCase$(Left1(serial_entered, 1)) = "A" Then
                Salvation_Army_Edition = -1
            End If

            ' minimum possible length would be the short church name so use that

            If Len(c_name.Text) < 13 Then
                ' The check measures the untrimmed text, so padding spaces count toward the 13
                ' characters.
                counter = MsgBox("This is not a correct church name entered", 64, Pc)
                Exit Sub
            End If

            If Len(Trim(permanent_key.Text)) > 0 Then
                ' A non-blank permanent key takes this branch and skips the temporary key sum
                ' entirely; a True result from Test_Full_Registration rejects the entry.
                If Test_Full_Registration(church_entered, serial_number_b, Trim(permanent_key.Text)) = True Then
                    counter = MsgBox("The Registration information entered is incorrect, please confirm you have the right information entered, all details including the church name must be entered exactly as was supplied from Pastoral Care with your permanent registration key sent back by email.", 64, Pc)
                    Exit Sub
                End If
                full_registration = -1
            Else
                ' testing for a temporary key
                ' ok enough characters in the serial number, does the registration number check out

                church_entered = UCase$(c_name.Text)

                ' Sums the character codes of the upper-cased, trimmed name, so entering the name
                ' in a different case gives the same sum. For example, "AB" gives 65 + 66 = 131.
                For counter = 1 To Len(Trim$(church_entered))
                    finalnum = finalnum + Asc(Mid$(UCase$(Trim$(church_entered)), counter, 1))
                Next counter

                finalnum = finalnum + serial_number_b
                ' For a two-character name the expected key is 131 + serial_number_b + 2 +
                ' Temporary_Key_factor.
                finalnum = finalnum + Len(Trim$(church_entered)) + Temporary_Key_factor

                ' Val reads only the leading digits, so a blank box compares as 0 and trailing
                ' letters are ignored.
                If Val(reg_key.Text) <> finalnum Then
                    counter = MsgBox("The Registration information entered is incorrect, please confirm you have the right information entered, all details including the church name must be entered exactly as was done when the registraion information was created", 64, Pc)
                    Exit Sub
                End If
                full_registration = 0
            End If

            ' For a temporary registration this is blank, so the fourth line of Church_Serial.dat
            ' is empty.
            perm_key_text = Trim$(permanent_key.Text)

            key_key = Trim$(reg_key.Text)

            key_name = Trim$(c_name.Text)
            key_cd_serial = Cd_Serial_Number
            Startup_Shutdown.key_name = key_name
            Startup_Shutdown.key_cd_serial = key_cd_serial
            Startup_Shutdown.key_key = key_key
            Engraved_Name = key_name

            If File.Exists(local_setting_path + "Church_Serial.dat") Then
                Kill(local_setting_path + "Church_Serial.dat")
            End If

            Dim oWrite As StreamWriter
            ' Lines are written in a fixed order: name, CD serial, registration key, then
            ' permanent key. Any reader of this file depends on that order.
            oWrite = New StreamWriter(local_setting_path + "Church_Serial.dat")
            oWrite.WriteLine(key_name)
            oWrite.WriteLine(key_cd_serial)
            oWrite.WriteLine(key_key)
            oWrite.WriteLine(perm_key_text)
            oWrite.Close()
            oWrite.Dispose()

            Dim church_name As String
            church_name = Trim$(key_name)

            name_text = key_name

            name_length = Len(name_text)
            work_name = name_text

            ' This block takes the characters at positions len, len-3, len-6 and len-12 from the
            ' end. For "ABCDEFGHIJKLM" (13 characters) it reads M, J, G and A. Fewer than 13
            ' characters would leave nothing to read at the last step.
            end_char1 = Asc(Right1(work_name, 1))
            work_name = Left1(work_name, Len(work_name) - 3)

            end_char2 = Asc(Right1(work_name, 1))
            work_name = Left1(work_name, Len(work_name) - 3)

            end_char3 = Asc(Right1(work_name, 1))
            work_name = Left1(work_name, Len(work_name) - 6)

            end_char4 = Asc(Right1(work_name, 1))
            work_name = name_text

            ' From the start it reads positions 1, 5, 8 and 13. For the same 13-character name
            ' that gives A, E, H and M.
            start_char1 = Asc(Left1(work_name, 1))
            work_name = Right1(work_name, Len(work_name) - 4)

            start_char2 = Asc(Left1(work_name, 1))
            work_name = Right1(work_name, Len(work_name) - 3)

            start_char3 = Asc(Left1(work_name, 1))
            work_name = Right1(work_name, Len(work_name) - 5)

            start_char4 = Asc(Left1(work_name, 1))
            work_name = name_text

            counter = Len(name_text)

            ' Walks the name from right to left, adding each character code. The result is the
            ' total of all codes in the name exactly as typed, with case kept, unlike the
            ' upper-cased sum used for the temporary key.
            For position As Integer = 1 To counter
                letter_value = Asc(Right1(work_name, 1))
                hashcode = hashcode + letter_value
                work_name = Left1(work_name, Len(work_name) - 1)
            Next position

            hashcode = hashcode - Church_Name_engraving_Factor

            ' These fixed values are stored directly into the record. letter, last_letter and
            ' character3 also feed constant_total.
            letter = 64
            last_letter = 72
            tax_code = 25
            character1 = 10
            character2 = 120
            character3 = 99

            constant_total = letter + last_letter + character3
            ' check_total is built from the unadjusted character codes. The offsets below must
            ' stay after this line, or the stored check value would change.
            check_total = name_length + end_char1 + end_char2 + end_char3 + end_char4 + start_char1 + start_char2 + start_char3 + start_char4 + constant_total

            name_length = name_length - 16
            end_char1 = end_char1 + 7
            end_char2 = end_char2 - 4
            end_char3 = end_char3 - 18
            end_char4 = end_char4 + 2
            start_char1 = start_char1 - 9
            start_char2 = start_char2 + 16
            start_char3 = start_char3 - 10
            start_char4 = start_char4 - 12

            ' Field order sets the record layout. Note that last_letter goes into both cdo1 and
            ' cdo15.
            Dim cert_string2 As name_engrave
            cert_string2.cdo0 = letter
            cert_string2.cdo1 = last_letter
            cert_string2.cdo2 = name_length
            cert_string2.cdo3 = end_char1
            cert_string2.cdo4 = end_char2
            cert_string2.cdo5 = end_char3
            cert_string2.cdo6 = tax_code
            cert_string2.cdo7 = character1
            cert_string2.cdo8 = end_char4
            cert_string2.cdo9 = start_char1
            cert_string2.cdo10 = start_char2
            cert_string2.cdo11 = start_char3
            cert_string2.cdo12 = character2
            cert_string2.cdo13 = start_char4
            cert_string2.cdo14 = check_total
            cert_string2.cdo15 = last_letter
            cert_string2.cdo16 = hashcode
            cert_string2.cdo17 = character3

            If File.Exists(local_setting_path + "Church.dat") Then
                File.Delete(local_setting_path + "Church.dat")
            End If

            If File.Exists(local_setting_path + "Envelop.dat") Then
                File.Delete(local_setting_path + "Envelop.dat")
            End If

            ' The record length is the size of the structure: 18 Integers, which is 72 bytes.
            ' FilePut without a record number writes it as record 1 of the newly recreated file.
            FileOpen(1, local_setting_path + "Church.dat", OpenMode.Random, OpenAccess.Write, , Len(cert_string2))
            FilePut(1, cert_string2)
            FileClose(1)

            Dim oWrite1 As StreamWriter
            oWrite1 = New StreamWriter(local_setting_path + "Envelop.dat")
            oWrite1.WriteLine(church_name)
            oWrite1.Close()
            oWrite1.Dispose()

            ' The Single edition value is written at byte position 1 of Initial.Rec.
            FileOpen(1, Local_Path + "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Write)
            Dim Edition As Single
            If full_registration = -1 Then
                Edition = Edition_Permanent
            Else
                Edition = Edition_Temporary
            End If
            FilePut(1, Edition, 1)
            FileClose(1)

            If full_registration = -1 Then
                ' Both dialogs are modal. temp_edition_active is set only after the temporary
                ' dialog has closed.
                M_Full_Registration.ShowDialog()
            Else
                N_Temporary_Registration.ShowDialog()
                temp_edition_active = -1
            End If
            Close()
        Catch ex As Exception
            ' Any exception is passed to err with this form's label, and the form stays open.
            err("Existing Registration", ex, "", 0)
        End Try
    End Sub

    Private Sub Serial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Serial.KeyPress
        ' Enter moves focus forward through Serial, c_name, reg_key and permanent_key, then back
        ' to Serial. Escape in each box moves one step backward.
        If e.KeyChar = ChrW(Keys.Enter) Then
            c_name.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            permanent_key.Focus()
        End If
    End Sub

    Private Sub Serial_TextChanged(sender As Object, e As EventArgs) Handles Serial.TextChanged
    End Sub

    Private Sub c_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c_name.KeyPress
        ' Enter moves on to the registration key; Escape goes back to the serial.
        If e.KeyChar = ChrW(Keys.Enter) Then
            reg_key.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Serial.Focus()
        End If
    End Sub

    Private Sub c_name_TextChanged(sender As Object, e As EventArgs) Handles c_name.TextChanged
    End Sub

    Private Sub reg_key_KeyPress(sender As Object, e As KeyPressEventArgs) Handles reg_key.KeyPress
        ' Enter moves on to the permanent key; Escape goes back to the church name.
        If e.KeyChar = ChrW(Keys.Enter) Then
            permanent_key.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            c_name.Focus()
        End If
    End Sub

    Private Sub reg_key_TextChanged(sender As Object, e As EventArgs) Handles reg_key.TextChanged
    End Sub

    Private Sub permanent_key_KeyPress(sender As Object, e As KeyPressEventArgs) Handles permanent_key.KeyPress
        ' Enter wraps around to the serial box; Escape goes back to the registration key.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Serial.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            reg_key.Focus()
        End If
    End Sub

    Private Sub permanent_key_TextChanged(sender As Object, e As EventArgs) Handles permanent_key.TextChanged
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the controls are created and Scale_Mode_Rescale_Set runs
    ''' after, so the two calls must keep this order around InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub L_Existing_Registration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The binary layout of the single record in Church.dat. Reordering, adding or retyping fields
    ''' changes the file format that other code reading Church.dat expects.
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
End Class
