' Shows a form for a contact's name, email, church name and denomination. On load it prefills the
' fields from Update_contact.dat and fills the denomination list. On the button click it checks
' every field, saves the trimmed values back to the same file, then calls Upload_Contact_Details.
' That method writes a nine-line file with each value passed through password_encrypt, sends it
' through Connect, ChangeCurrentFolder, ChangeLocalFolder, SendFile and Disconnect, and then
' deletes the local copy. The four contact fields carry the values from the click handler into the
' upload, so they must be set before Upload_Contact_Details runs.
Imports System.IO

''' <summary>
'''  Contact person details updated
''' </summary>
Public Class Startup_A_Registration

    ''' <summary>
    ''' Shared state: the load handler and the click handler write these fields, and
    ''' Upload_Contact_Details reads them.
    ''' </summary>
    Dim contact_name As String
    Dim contact_email As String
    Dim contact_church_name As String
    Dim contact_denomination As String

    ''' <summary>
    ''' Disposes the form once it has closed, so each new instance runs its load handler and builds
    ''' its own denomination list.
    ''' </summary>
    Private Sub Registration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs
        ' after it; keep both calls around the designer call in this order.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim registration_loc As String
            ' The file holds exactly four lines in this order: name, email, church name,
            ' denomination. The click handler writes them in the same order, so any change must be
            ' made in both places.
            registration_loc = local_setting_path & "\Update_contact.dat"
            If File.Exists(registration_loc) Then
                Dim user_reader As New StreamReader(registration_loc)

                ' ReadLine returns Nothing past the end of the file, so a file with fewer than
                ' four lines leaves the later fields empty.
                contact_name = user_reader.ReadLine()
                contact_email = user_reader.ReadLine()
                contact_church_name = user_reader.ReadLine()
                contact_denomination = user_reader.ReadLine()
                user_reader.Close()
                user_reader.Dispose()
                contact.Text = contact_name
                email.Text = contact_email
                ' The confirmation box gets the saved email too, so an unchanged form passes the
                ' match check in the click handler.
                confirm.Text = contact_email
                church_name.Text = contact_church_name
                denomination.Text = contact_denomination
            End If

            ' The list is filled after the saved denomination text has been set, and "Other" is
            ' always the first item.
            denomination.Items.Add("Other")
            denomination.Items.Add("Anglican")
            denomination.Items.Add("Australian Christian Churches")
            denomination.Items.Add("AOG")
            denomination.Items.Add("Apostolic")
            denomination.Items.Add("Baptist")
            denomination.Items.Add("Brethren")
            denomination.Items.Add("Calvary Chapel")
            denomination.Items.Add("Catholic")
            denomination.Items.Add("Christian City Church")
            denomination.Items.Add("Christian Outreach Centre")
            denomination.Items.Add("Christian Reformed")
            denomination.Items.Add("Christian Revival Centre")
            denomination.Items.Add("Christian Revival Crusade")
            denomination.Items.Add("Church of Christ")
            denomination.Items.Add("Church of the Nazarene")
            denomination.Items.Add("Community of Christ")
            denomination.Items.Add("Fellowship of Congregational Churches")
            denomination.Items.Add("Lutheran")
            denomination.Items.Add("Methodist")
            denomination.Items.Add("Presbyterian")
            denomination.Items.Add("Pentecostal")
            denomination.Items.Add("Salvation Army")
            denomination.Items.Add("Uniting Church")
            denomination.Items.Add("Wesleyan Methodist")
            denomination.Items.Add("Westminster Presbyterian")


        Catch ex As Exception
            ' Any failure while reading the file or filling the list is passed to err with this
            ' screen's label, and the form still opens.
            err("Startup Registration", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_rollback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_rollback.Click

        ' The fields are checked in this order: email, confirmation, church name, contact name,
        ' denomination. The first field that is blank or only spaces beeps, shows its message and
        ' stops the save.
        If Len(Trim$(email.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter a Email address before continuing", vbInformation, Pc)
            Exit Sub
        End If
        If Len(Trim$(confirm.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter a confirmation Email address before continuing", vbInformation, Pc)
            Exit Sub
        End If
        If Len(Trim$(church_name.Text)) = 0 Then
            Beep()
            MsgBox("You need to your church name before continuing", vbInformation, Pc)
            Exit Sub
        End If
        If Len(Trim$(contact.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter a Contact name before continuing", vbInformation, Pc)
            Exit Sub
        End If
        
        If Len(Trim$(denomination.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter a Denomination before continuing", vbInformation, Pc)
            Exit Sub
        End If
        
        If Trim$(email.Text) <> Trim$(confirm.Text) Then
            Beep()
            MsgBox("The email address you have entered does not match up with the confirmation email address you have entered, please re enter the email addresses before continuing", vbInformation, Pc)
            Exit Sub
        End If

        ' These assignments must come before Upload_Contact_Details, which reads these fields
        ' rather than the text boxes.
        contact_name = Trim$(contact.Text)
        contact_email = Trim$(email.Text)
        contact_church_name = Trim$(church_name.Text)
        contact_denomination = Trim$(denomination.Text)


        Dim local_name As String
        local_name = local_setting_path & "\Update_contact.dat"
        ' Any existing file is removed first, then rewritten with the four trimmed values.
        If Dir$(local_name) <> "" Then
            Kill(local_name)
        End If
        Dim user_writer As New StreamWriter(local_name)

        user_writer.WriteLine(contact_name)
        user_writer.WriteLine(contact_email)
        user_writer.WriteLine(contact_church_name)
        user_writer.WriteLine(contact_denomination)
        user_writer.Close()
        user_writer.Dispose()

        Call Upload_Contact_Details()


        'close registration screen
        Me.Close()
    End Sub

    ''' <summary>
    ''' Upload any contact details entered by a local user
    ''' </summary>
    Public Sub Upload_Contact_Details()

        ' With On Error Resume Next, a failing step is skipped and the next one runs. For example,
        ' if SendFile fails, Disconnect, the local delete and CursorFree still run.
        On Error Resume Next

        ' When FTP has already been flagged as failed, nothing is written or sent and the busy
        ' cursor is never set.
        If Startup_Shutdown.FTP_Failed = True Then
            Exit Sub
        End If

        CommonSub.CursorBusy()


        Dim serial_no As String = ""
        Dim revision_no As String = ""
        ' The serial file is expected to hold the serial number on its first line and the revision
        ' on its second. If the file is absent, both stay empty and are later written as a single
        ' space.
        If File.Exists(local_setting_path & "church_serial.dat") Then
            Dim serialreader As New StreamReader(local_setting_path & "Church_Serial.dat")
            serial_no = Trim$(serialreader.ReadLine)
            revision_no = Trim$(serialreader.ReadLine)
            serialreader.Close()
            serialreader.Dispose()
        End If

        Dim edition As String = Pastoral_Care_edition_for_registration
        ' The escaped slashes make the separators literal "/" whatever the current culture's date
        ' separator is.
        Dim today As String = Date.Now.ToString("dd\/MM\/yyyy HH:mm:ss")
        Dim update As String = What_update_file_downloaded
        Dim contact_n As String = contact_name
        Dim email As String = contact_email
        Dim church As String = contact_church_name
        Dim denom As String = contact_denomination


        Dim file_for_ftp_reg_encrypt As String = edition
        Dim file_for_ftp_serial_encrypt As String = serial_no
        Dim file_for_ftp_revision_encrypt As String = revision_no


        ' Each non-empty value is passed through password_encrypt with a second argument of 0. An
        ' empty value is written as a single space, so every one of the nine lines has content.
        If Len(today) > 0 Then today = password_encrypt(today, 0) Else today = " "
        If Len(update) > 0 Then update = password_encrypt(update, 0) Else update = " "
        If Len(contact_n) > 0 Then contact_n = password_encrypt(contact_n, 0) Else contact_n = " "
        If Len(email) > 0 Then email = password_encrypt(email, 0) Else email = " "
        If Len(church) > 0 Then church = password_encrypt(church, 0) Else church = " "
        If Len(denom) > 0 Then denom = password_encrypt(denom, 0) Else denom = " "

        If Len(file_for_ftp_reg_encrypt) > 0 Then file_for_ftp_reg_encrypt = password_encrypt(file_for_ftp_reg_encrypt, 0) Else file_for_ftp_reg_encrypt = " "
        If Len(file_for_ftp_serial_encrypt) > 0 Then file_for_ftp_serial_encrypt = password_encrypt(file_for_ftp_serial_encrypt, 0) Else file_for_ftp_serial_encrypt = " "
        If Len(file_for_ftp_revision_encrypt) > 0 Then file_for_ftp_revision_encrypt = password_encrypt(file_for_ftp_revision_encrypt, 0) Else file_for_ftp_revision_encrypt = " "

        ' Rnd() is in [0,1), so Int(30000 * Rnd() + 1) ranges from 1 to 30000, and adding 234
        ' gives 235 to 30234. For example, Rnd() = 0.5 gives 15001 + 234 = 15235.
        Dim file_reg_no As Long = Int(30000 * Rnd() + 1) + 234

        ' Underscores replace the slashes and colons, which cannot appear in a file name. Str puts
        ' a leading space before a positive number, and Trim$ removes it, giving names like "<date
        ' time> D 15235.dat".
        Dim doc_date_stuff As String = Date.Now.ToString("dd\_MM\_yyyy HH_mm_ss")
        Dim filename As String = doc_date_stuff & " D " & Trim$(Str(file_reg_no)) & ".dat"
        Dim final_name As String = local_setting_path & filename
        Dim filename_only As String = filename

        ' The nine lines are written in this order: time, update, contact, email, church,
        ' denomination, edition, serial, revision.
        Dim reader As New StreamWriter(final_name)
        reader.WriteLine(today)
        reader.WriteLine(update)
        reader.WriteLine(contact_n)
        reader.WriteLine(email)
        reader.WriteLine(church)
        reader.WriteLine(denom)
        reader.WriteLine(file_for_ftp_reg_encrypt)
        reader.WriteLine(file_for_ftp_serial_encrypt)
        reader.WriteLine(file_for_ftp_revision_encrypt)
        reader.Close()
        reader.Dispose()


        ' The order matters: connect, select the server registration folder, select
        ' local_setting_path as the local folder, then send the file by bare name, which resolves
        ' against that local folder.
        Call Connect(4)
        Call ChangeCurrentFolder(Download_Registration_path_on_server)
        Call ChangeLocalFolder(local_setting_path)
        Call SendFile(filename_only, True)
        Call Disconnect()
        ' The uploaded file is deleted locally after disconnecting, so only Update_contact.dat
        ' stays on disk.
        File.Delete(final_name)
        CommonSub.CursorFree()




    End Sub

    ''' <summary>
    ''' Enter moves forward through email, confirm, contact, church name, denomination and the
    ''' button. Escape moves back one field, and from email it wraps to denomination.
    ''' SuppressKeyPress keeps the key from reaching the control.
    ''' </summary>
    Private Sub email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles email.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            confirm.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            denomination.Focus()
        End If
    End Sub

    Private Sub email_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles email.TextChanged

    End Sub

    Private Sub email_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles email.Validating
        ' An empty box passes so the user can leave it; the click handler reports missing values
        ' instead. Non-empty text that test_email_format rejects with 0 keeps focus in the box.
        If Len(email.Text) > 0 Then
            If test_email_format(Trim$(email.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub confirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles confirm.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            contact.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            email.Focus()
        End If
    End Sub

    Private Sub confirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles confirm.TextChanged

    End Sub

    Private Sub confirm_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles confirm.Validating
        ' The confirmation box follows the same rule as the email box: empty text passes, and
        ' rejected text keeps focus.
        If Len(confirm.Text) > 0 Then
            If test_email_format(Trim$(confirm.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub contact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles contact.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            church_name.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            confirm.Focus()
        End If
    End Sub

    Private Sub contact_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles contact.TextChanged

    End Sub

    Private Sub church_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles church_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            denomination.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            contact.Focus()
        End If
    End Sub

    Private Sub church_name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles church_name.TextChanged

    End Sub

    Private Sub denomination_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles denomination.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btn_rollback.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            church_name.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Choosing an item does nothing here; the denomination is read from the control's Text only
    ''' when the button is clicked.
    ''' </summary>
    Private Sub denomination_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles denomination.SelectedIndexChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
