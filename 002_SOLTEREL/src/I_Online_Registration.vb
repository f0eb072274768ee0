Imports System.IO

Public Class I_Online_Registration


    ''' <summary>
    ''' Disposing on close frees the form's resources, so each use needs a new instance.
    ''' </summary>
    Private Sub I_Online_Registration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

#Region " Windows Form Designer generated code "

    Sub New()
        MyBase.New()

        ' The two scaling calls bracket InitializeComponent. The first runs before any controls
        ' exist, and the second runs after they are created and sized.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

#End Region

    ''' <summary>
    ''' Items are appended in order with Other first. Load runs once per form instance, so the list
    ''' is not duplicated within one instance.
    ''' </summary>
    Private Sub I_Online_Registration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'loads up denomination box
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

    End Sub


    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click

        Try

            ' average_speed_pc_graph carries the registration timestamp written as the eighth line
            ' of the file.
            Dim pass_email As String, pass_confirm As String, pass_contact As String, pass_phone As String, pass_denomination As String
            Dim pass_postcode As String, average_speed_pc_graph As String

            ' The checks run in field order, and the first blank field stops the handler with a
            ' message. Trim makes a field of only spaces count as blank.
            If Len(Trim(email.Text)) = 0 Then
                MsgBox("You need to enter a Email address before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(confirm.Text)) = 0 Then
                MsgBox("You need to enter a confirmation Email address before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(contact.Text)) = 0 Then
                MsgBox("You need to enter a Contact name before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(phone.Text)) = 0 Then
                MsgBox("You need to enter a Phone Number before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(denomination.Text)) = 0 Then
                MsgBox("You need to enter a Denomination before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(postcode.Text)) = 0 Then
                MsgBox("You need to enter a postcode before attempting to register", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            ' Both addresses are compared after trimming. Because blanks were already rejected,
            ' this only catches two non-empty values that differ.
            If Trim(email.Text) <> Trim(confirm.Text) Then
                Beep()
                MsgBox("The email address you have entered does not match up with the confirmation email address you have entered, it is critical that we receive your correct email address so that we can send back your registration details, please make sure both the email and confirmation email fields are the same before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            pass_email = Trim(email.Text)
            pass_contact = Trim(contact.Text)
            pass_phone = Trim(phone.Text)
            pass_denomination = Trim(denomination.Text)
            ' The escaped slashes keep a literal "/" whatever the culture's date separator is. The
            ' result is day/month/year, then hours and minutes on a 24-hour clock.
            average_speed_pc_graph = Date.Now.ToString("dd\/MM\/yyyy HH:mm")
            ' This flag is always "1" and is written as the ninth line.
            pass_confirm = "1"
            Dim version As String = registration_edition
            pass_postcode = Trim(postcode.Text)

            ' Dir returns an empty string when no file matches, so an existing file for this
            ' serial is deleted only if present.
            If Dir(local_setting_path & key_cd_serial & ".dat") <> "" Then
                Kill(local_setting_path & key_cd_serial & ".dat")
            End If

            'Write the online version to disk

            Dim fs4 As New StreamWriter(local_setting_path & key_cd_serial & ".dat")
            ' The line order is the file's layout: name, serial, key, email, contact, phone,
            ' denomination, timestamp, flag, edition, postcode. Anything reading the file by
            ' position depends on this order, so add new fields at the end.
            fs4.WriteLine(key_name)
            fs4.WriteLine(key_cd_serial)
            fs4.WriteLine(key_key)
            fs4.WriteLine(pass_email)
            fs4.WriteLine(pass_contact)
            fs4.WriteLine(pass_phone)
            fs4.WriteLine(pass_denomination)
            fs4.WriteLine(average_speed_pc_graph)
            fs4.WriteLine(pass_confirm)
            fs4.WriteLine(version)
            fs4.WriteLine(pass_postcode)


            ' Closing before the dialog opens flushes every buffered line to disk.
            fs4.Close()
            fs4.Dispose()


            ' PassA holds only the file name, without local_setting_path.
            PassA = key_cd_serial & ".dat"
            ' pass1 is reset so that a 1 left from an earlier attempt cannot close the form.
            pass1 = 0
            ' sends the email address over to the ftp upload so the registration details can be sent back to the supplied
            'email address

            PassF = pass_email
            ' ShowDialog blocks here until the progress dialog closes.
            J_FTP_Progress.ShowDialog()


            ' If pass1 is anything but 1, the form stays open with its entries intact, so the user
            ' can try again.
            If pass1 = 1 Then
                Me.Close()
            End If

        Catch ex As Exception
            Dim errmsg As String = "An error happened while attempting to do the on-line registration. Please send us your registration details either by web registration or sending us your registration by post"
            ' Failures in validation, file writing or the dialog all land here, and the form stays
            ' open.
            err("Online Registration", ex, errmsg, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Closes without writing a file or starting the upload.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Chr(13) is Enter and Chr(27) is Escape. Escape from email wraps back to postcode.
    ''' </summary>
    Private Sub email_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles email.KeyPress
        If e.KeyChar = Chr(13) Then
            confirm.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            postcode.Focus()
        End If
    End Sub

    Private Sub email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles email.TextChanged

    End Sub

    Private Sub confirm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles confirm.KeyPress
        If e.KeyChar = Chr(13) Then
            contact.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            email.Focus()
        End If
    End Sub

    Private Sub confirm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confirm.TextChanged

    End Sub

    Private Sub contact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles contact.KeyPress
        If e.KeyChar = Chr(13) Then
            phone.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            confirm.Focus()
        End If
    End Sub

    Private Sub contact_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contact.TextChanged

    End Sub

    Private Sub phone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles phone.KeyPress
        If e.KeyChar = Chr(13) Then
            denomination.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            contact.Focus()
        End If
    End Sub

    Private Sub phone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles phone.TextChanged

    End Sub


    ''' <summary>
    ''' Enter moves on from the denomination box as it does from the text fields.
    ''' </summary>
    Private Sub denomination_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles denomination.KeyPress
        If e.KeyChar = Chr(13) Then
            postcode.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            phone.Focus()
        End If
    End Sub

    Private Sub denomination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles denomination.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter on the last field wraps to email, so Enter never submits. Registering needs the
    ''' Continue button.
    ''' </summary>
    Private Sub postcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles postcode.KeyPress
        If e.KeyChar = Chr(13) Then
            email.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            denomination.Focus()
        End If
    End Sub

    Private Sub postcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles postcode.TextChanged

    End Sub
End Class
