' Collects a church name of at least 13 characters, asks the user to confirm it, then saves it and
' reports the outcome to the caller through pass1 (1 saved, 3 returned). save_church_details
' derives a fixed record of character codes, sums and constants from the name and writes it to
' Church.dat, writes the plain name to Envelop.dat, a Single edition value into Initial.Rec, and
' the name, serial and a computed key to Church_Serial.dat. It also sets shared key values so the
' rest of the program sees the new registration.
Imports System.windows.forms
Imports VB = Microsoft.VisualBasic

Partial Public Class F_Church_Name
    Private Sub btn_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Return.Click
        pass1 = 3
        Me.Close()
    End Sub
    Private Sub Church_Name_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Church_Name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click
        Try
            Dim cs1 As String
            cs1 = Trim(c_name.Text)

            ' Thirteen is the shortest length save_church_details can slice, since it cuts twelve
            ' characters from each end before reading one more.
            If Len(cs1) < 13 Then
                MsgBox("You need to enter at least 13 letters for a church name", MsgBoxStyle.Information, Pc)
                c_name.Focus()
                Exit Sub
            End If

            If MsgBox("Please confirm that this is the name you wish to engrave onto the program:" & Chr(13) & Chr(13) & cs1 & Chr(13) & Chr(13) & "This name will be permanently engraved onto " & Pc & ".", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, Pc) = VB.MsgBoxResult.No Then
                c_name.Focus()
                Exit Sub
            End If

            save_church_details(cs1)
            pass1 = 1
            Me.Close()
        Catch ex As Exception
            ' An error closes the form without setting pass1, so the caller sees whatever pass1
            ' held before.
            err("Registration Saving Church Name", ex, "", 0)
            Me.Close() 'closes and exits
        End Try
    End Sub

    Private Sub c_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c_name.KeyPress
        ' Enter in the name box acts like the Continue button, passing Dummy as the event
        ' arguments.
        If e.KeyChar = Chr(13) Then
            btn_continue_Click(sender, Dummy)
        End If
    End Sub

    ''' <summary>
    ''' All 18 Integer fields are written as one fixed-length record, so their order and count set
    ''' the layout of Church.dat.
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

    Public Sub save_church_details(ByVal AA As String)
        Dim HH As Integer
        Dim CC As String

        Dim C1 As Integer
        Dim C2 As Integer
        Dim C3 As Integer
        Dim C4 As Integer
        Dim c5 As Integer

        Dim c1_new As Integer
        Dim C3_new As Integer
        Dim c4_new As Integer
        Dim c5_new As Integer

        C3 = Len(AA)
        CC = AA
        ' Reads codes counting from the right: the last character, then the 4th, 7th and 13th from
        ' the end; for a 13-character name C1 is the first character.
        C4 = Asc(Right1(CC, 1))
        CC = Left1(CC, Len(CC) - 3)
        c5 = Asc(Right1(CC, 1))
        CC = Left1(CC, Len(CC) - 3)
        c1_new = Asc(Right1(CC, 1))
        CC = Left1(CC, Len(CC) - 6)
        C1 = Asc(Right1(CC, 1))

        CC = AA
        ' Reads codes counting from the left at positions 1, 5, 8 and 13; for a 13-character name
        ' c5_new and C4 both come from the last character.
        C2 = Asc(Left1(CC, 1))
        CC = Right1(CC, Len(CC) - 4)
        C3_new = Asc(Left1(CC, 1))
        CC = Right1(CC, Len(CC) - 3)
        c4_new = Asc(Left1(CC, 1))
        CC = Right1(CC, Len(CC) - 5)
        c5_new = Asc(Left1(CC, 1))

        CC = AA
        Dim CCC As Integer = 0 'checksum factor
        Dim AScii As Integer
        ' Each pass takes the rightmost remaining character, so every character's code is summed
        ' once before the engraving factor is subtracted.
        For HH = 1 To (Len(AA))
            AScii = Asc(Right1(CC, 1))
            CCC = CCC + AScii
            CC = Left1(CC, Len(CC) - 1)
        Next
        CCC = CCC - Church_Name_engraving_Factor
        Dim A0 = 64
        Dim A1 = 72
        Dim A2 = 25
        Dim A3 = 10
        Dim A4 = 120
        Dim A5 = 99
        ' A6 is 64 + 72 + 99 = 235, and A7 adds the nine raw codes and length before the offsets
        ' below change them, so this sum must stay ahead of those lines.
        Dim A6 = A0 + A1 + A5
        Dim A7 = C3 + C4 + c5 + c1_new + C1 + C2 + C3_new + c4_new + c5_new + A6
        C3 = C3 - 16
        C4 = C4 + 7
        c5 = c5 - 4
        c1_new = c1_new - 18
        C1 = C1 + 2
        C2 = C2 - 9
        C3_new = C3_new + 16
        c4_new = c4_new - 10
        c5_new = c5_new - 12

        Dim W As New name_engrave

        W.cdo0 = A0
        W.cdo1 = A1
        W.cdo2 = C3
        W.cdo3 = C4
        W.cdo4 = c5
        W.cdo5 = c1_new
        W.cdo6 = A2
        W.cdo7 = A3
        W.cdo8 = C1
        W.cdo9 = C2
        W.cdo10 = C3_new
        W.cdo11 = c4_new
        W.cdo12 = A4
        W.cdo13 = c5_new
        W.cdo14 = A7
        W.cdo15 = A1
        W.cdo16 = CCC
        W.cdo17 = A5
        HH = Len(W)
        'kill church file
        If IO.File.Exists((local_setting_path) & "Church.dat") = True Then IO.File.Delete(local_setting_path & "Church.dat")
        If IO.File.Exists((local_setting_path) & "Envelop.dat") = True Then IO.File.Delete(local_setting_path & "Envelop.dat")
        FileSystem.FileOpen(1, local_setting_path & "Church.dat", OpenMode.Random, OpenAccess.Write, OpenShare.Default, Len(W))
        ' Record number -1 writes at the current position, which in the freshly created file is
        ' the first record.
        FileSystem.FilePut(1, W, -1)
        FileSystem.FileClose(1)

        Dim XX1 As New IO.StreamWriter(local_setting_path & "Envelop.dat")
        XX1.WriteLine(Trim(AA))
        XX1.Close()
        XX1.Dispose()
        ' Binary mode does not truncate Initial.Rec, so only the four bytes of the Single at byte
        ' 1 are replaced.
        FileSystem.FileOpen(1, Local_Path & "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Write, OpenShare.Default, -1)
        Dim ZZ As Single = Edition_Temporary
        FilePut(1, ZZ, 1)
        FileClose(1)

        Dim CCCC As String
        Dim ii As Integer = (Len(Trim(AA)))
        HH = 1
        Dim DD As Long = 0
        ' The key sums the uppercase codes of the trimmed name; if they total 1000 for a
        ' 13-character name, the key is 1000 + serial_number_b + 13 + Temporary_Key_factor.
        For HH = 1 To ii
            DD = DD + (Asc(Mid1((UCase(Trim(AA))), HH, 1)))
        Next
        DD = DD + serial_number_b
        DD = DD + Len(Trim(AA)) + Temporary_Key_factor
        ' Str puts a leading space before a positive number, which Trim removes.
        CCCC = Trim(Str(DD))

        ' The name written here is read from the text box again, not from AA, so it relies on
        ' c_name still holding the confirmed name.
        Dim x13 = Trim(c_name.Text)
        Dim x14 = Serial_Number
        Dim x2 = CCCC
        Dim x31 = "                                                                                       "
        If IO.File.Exists((local_setting_path) & "Church_Serial.dat") = True Then Kill(local_setting_path & "Church_Serial.dat")

        Dim XX2 As New IO.StreamWriter(local_setting_path & "Church_Serial.dat")
        XX2.WriteLine(x13)
        XX2.WriteLine(x14)
        XX2.WriteLine(x2)
        XX2.WriteLine(x31)
        XX2.Close()
        XX2.Dispose()

        ' These shared values let the rest of the program use the new name and key without
        ' rereading the files.
        key_name = Trim(AA)
        key_cd_serial = Serial_Number
        key_key = x2
        Engraved_Name = Trim(AA)
        Me.Close()
    End Sub

    Private Sub c_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_name.TextChanged

    End Sub
End Class
