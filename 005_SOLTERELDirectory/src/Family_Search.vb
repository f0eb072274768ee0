' Lists every family record from a fixed-length random-access data file, showing a short name
' label per family and a multi-line contact block for the selected one. The chosen family is
' handed back to the caller through shared variables: pass1 holds the 1-based record number, or -1
' when nothing was chosen, and pass2 holds a code for which button closed the form. The map button
' differs: it puts the record number in pass2 and opens a mapping dialog while this form stays
' open. The loaded flag keeps the selection handler quiet until the list has been filled.
Imports System.IO

Public Class Family_Search
    ''' <summary>
    ''' Stays 0 while the list is being filled, so selection changes raised during loading skip the
    ''' detail update; it is set to -1 once loading ends.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Family_Search_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()

    End Sub
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Family_Search_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Defaults to no choice, so closing through Button2 or the window frame reports -1 to the
        ' caller.
        pass1 = -1
        load_address_book()
        loaded = -1


    End Sub

    Private Sub btn_address_open_Click(sender As Object, e As EventArgs) Handles btn_address_open.Click
        If Address_Book.SelectedIndex > -1 Then
            pass2 = 1
            ' The +1 turns the 0-based list index into the 1-based record numbering used by the
            ' load loop; pass2 = 1 marks the open button.
            pass1 = Address_Book.SelectedIndex + 1
        Else
            pass1 = -1
        End If
        Me.Close()

    End Sub
    Sub load_address_book()
        Dim Str As String
        Dim astr As String
        Dim bstr As String
        Dim Details_path As String
        Try
            Address_Book.Items.Clear()

            Details_path = Data_path & "Family_Details.dat"
            ' With no data file the user is told and the list stays empty, so every later
            ' selection check sees -1.
            If File.Exists(Details_path) = False Then

                MsgBox("Currently no data exists within this Directory Program." & Carriage_R_D _
                       & "An import file can be obtained from the church office." &
                       Carriage_R_D & "The Pastoral Care Directory program is free to distribute to everyone within the church that has purchased Pastoral Care",
                       MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Each record is the structure length plus 420 bytes, and this must match the length
            ' used when the file was written, or records will be read misaligned.
            FileOpen(1, Details_path, OpenMode.Random, OpenAccess.Read, , Len(Fm_Details) + 420)
            ' The record count is file length divided by record length, so a file of three record
            ' lengths reads records 1 to 3.
            For a As Integer = 1 To LOF(1) / (Len(Fm_Details) + 420)
                FileGet(1, Fm_Details, a)
                astr = Trim(Fm_Details.F_Surname)
                ' Builds the label from initials, e.g. surname Smith with names John and Mary
                ' gives "Smith J & M", and with only Mary gives "Smith M".
                If Len(ChkD(Fm_Details.F_Name1)) > 0 And Len(ChkD(Fm_Details.F_Name2)) > 0 Then
                    astr = astr & " " & Left1(Fm_Details.F_Name1, 1) & " & " & Left1(Fm_Details.F_Name2, 1)
                ElseIf Len(ChkD(Fm_Details.F_Name1)) > 0 Then
                    astr = astr & " " & Left1(Fm_Details.F_Name1, 1)
                ElseIf Len(ChkD(Fm_Details.F_Name2)) > 0 Then
                    astr = astr & " " & Left1(Fm_Details.F_Name2, 1)
                End If
                bstr = ""
                If Len(ChkD(Fm_Details.F_Phone)) > 0 Then bstr = bstr & "Phone: " & Trim(Fm_Details.F_Phone) & Carriage_R
                If Len(ChkD(Fm_Details.F_Address1)) > 0 Then
                    bstr = bstr & ChkD(Fm_Details.F_Address1) & Carriage_R
                End If
                If Len(ChkD(Fm_Details.F_Address2)) > 0 Then
                    bstr = bstr & ChkD(Fm_Details.F_Address2) & Carriage_R

                End If
                ' Format 0 puts suburb with postcode on one line and state with country on the
                ' next; any other value gives suburb, then state and postcode, then country on
                ' their own lines.
                If format_address = 0 Then
                    If Len(ChkD(Fm_Details.F_suburb)) > 0 Then
                        bstr = bstr & ChkD(Fm_Details.F_suburb) & " " & ChkD(Fm_Details.F_postcode) & Carriage_R
                    End If

                    If (Len(ChkD(Fm_Details.F_state)) > 0) Or Len(ChkD(Fm_Details.F_country)) Then
                        bstr = bstr & ChkD(Fm_Details.F_state) & " " & ChkD(Fm_Details.F_country) & Carriage_R
                    End If
                Else
                    If Len(ChkD(Fm_Details.F_suburb)) > 0 Then
                        bstr = bstr & ChkD(Fm_Details.F_suburb) & Carriage_R
                    End If

                    ' State and postcode share one line, four spaces apart, only when both are
                    ' present; otherwise each present one gets its own line.
                    If (Len(ChkD(Fm_Details.F_state)) > 0 And Len(ChkD(Fm_Details.F_postcode)) > 0) Then
                        bstr = bstr & ChkD(Fm_Details.F_state) & "    " & ChkD(Fm_Details.F_postcode) & Carriage_R
                    Else
                        If Len(ChkD(Fm_Details.F_state)) > 0 Then
                            bstr = bstr & ChkD(Fm_Details.F_state) & Carriage_R
                        End If
                        If Len(ChkD(Fm_Details.F_postcode)) > 0 Then
                            bstr = bstr & ChkD(Fm_Details.F_postcode) & Carriage_R
                        End If
                    End If

                    If Len(ChkD(Fm_Details.F_country)) Then
                        bstr = bstr & ChkD(Fm_Details.F_country) & Carriage_R
                    End If
                End If

                ' The map line is added only when both the map and the reference fields have text.
                If Len(Trim(Fm_Details.F_map)) > 0 And Len(ChkD(Fm_Details.F_ref)) Then
                    bstr = bstr & "Map: " & ChkD(Fm_Details.F_map) & " Ref:" & ChkD(Fm_Details.F_ref) & Carriage_R

                End If

                ListBuild10(Address_Book, astr, a, bstr, Fm_Details.F_Surname_id, Fm_Details.P_Person_id, Fm_Details.P_Position)

            Next
            FileClose(1)

            If Address_Book.Items.Count > 0 Then
                ' Selecting here raises the change event while loaded is still 0, which is why the
                ' detail box is filled directly on the next line.
                Address_Book.SelectedIndex = 0

                address1.Text = ListItemD10(Address_Book, 2, Address_Book.SelectedIndex)
            End If
            Exit Sub
        Catch ex As Exception
            Str = ""
            ' Releases file number 1 after a failure so a later load can open it again.
            FileClose(1)

            err("Family search load families", ex, Str, 0)
        End Try
    End Sub

    Private Sub Address_Book_DoubleClick(sender As Object, e As EventArgs) Handles Address_Book.DoubleClick
        ' Double-clicking a family acts the same as pressing the open button.
        btn_address_open.PerformClick()
    End Sub

    Private Sub Address_Book_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Address_Book.SelectedIndexChanged
        If loaded <> 0 Then
            If Address_Book.SelectedIndex > -1 Then address1.Text = ListItemD10(Address_Book, 2, Address_Book.SelectedIndex)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        If Address_Book.SelectedIndex > -1 Then
            ' Code 2 tells the caller the SMS button was used.
            pass2 = 2
            pass1 = Address_Book.SelectedIndex + 1
        Else
            pass1 = -1
        End If
        Me.Close()

    End Sub

    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        If Address_Book.SelectedIndex > -1 Then
            ' Code 3 tells the caller the email button was used.
            pass2 = 3
            pass1 = Address_Book.SelectedIndex + 1
        Else
            pass1 = -1
        End If
        Me.Close()

    End Sub

    Private Sub btn_address_map_Click(sender As Object, e As EventArgs) Handles btn_address_map.Click
        If Address_Book.SelectedIndex = -1 Then
            MsgBox("Please choose a family first before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Here pass2 carries the record number rather than an action code, and pass1 is left
        ' unchanged because this form does not close.
        pass2 = Address_Book.SelectedIndex + 1
        Mapping_Control.ShowDialog()

    End Sub

End Class
