''' <summary>
''' A registration form that collects a contact's postal details and church denomination, checks
''' that a contact name and first address line are present, and then prints a registration sheet for
''' posting. The sheet combines the typed fields with the serial number, engraved name and temporary
''' key held outside the form. Enter moves focus forward through the input fields in a fixed loop
''' and Escape moves it backward, so the whole form can be filled from the keyboard.
''' </summary>
Public Class K_Post_Registration
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Public Sub New()

        ' The scaling calls bracket InitializeComponent, and the order matters: the designer's
        ' controls exist only when the second call runs.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub J_Post_Registration_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The items are added on every Load, not in the designer. "Other" is placed first and the
        ' named denominations follow in the order written.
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

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_print.Click
        ' When Developer_Edition is 0, runtime errors in this handler are skipped and execution
        ' goes on with the next statement instead of raising an exception.
        If Developer_Edition = 0 Then On Error Resume Next

        ' Trim makes a field holding only spaces count as empty. For example, "   " has length 0
        ' after trimming, so the message is shown and nothing is printed.
        If Len(Trim(contact.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter a Contact name before attempting to print out the registration form", MsgBoxStyle.Information, Pc)
        Else
        ' The first address line is checked only after a contact name has been found. Only this
        ' branch moves focus back to the field that is missing.
        If Len(Trim(address1.Text)) = 0 Then
            Beep()
            MsgBox("You need to enter an address before attempting to print out the registration form", MsgBoxStyle.Information, Pc)
                address1.Focus()
            Else
            If Developer_Edition = 0 Then On Error Resume Next

            'Need to get everything together
            Call CursorBusy()


            ' The sheet is built as one string, one vbCrLf-ended line per field. The <B> markers
            ' are handed unchanged to Engine.TextPrint along with the rest of the text.
            Dim msg As String = ""
            msg &= vbCrLf
            msg &= "<B>              " & Pc & " Registration Information</B>" & vbCrLf
            msg &= vbCrLf
            ' The serial, engraved name and temporary key are not controls on this form. They are
            ' read as they stand when the sheet is built.
            msg &= "<B>Serial Number : </B>" & key_cd_serial & vbCrLf
            msg &= "<B>Church Engraved Name : </B>" & key_name & vbCrLf
            msg &= "<B>Temporary Registration Key : </B>" & key_key & vbCrLf
            msg &= vbCrLf
            msg &= "<B>Contact Name : </B>" & Trim(contact.Text) & vbCrLf
            msg &= "<B>Address Line 1 : </B>" & Trim(address1.Text) & vbCrLf
            msg &= "<B>Address Line 2 : </B>" & Trim(address2.Text) & vbCrLf

            msg &= "<B>Address Line 3 : </B>" & Trim(address3.Text) & vbCrLf
            msg &= "<B>Email Address : </B>" & Trim(email_address.Text) & vbCrLf

            msg &= "<B>Phone : </B>" & Trim(phone.Text) & vbCrLf
            ' The denomination is the combo box's current text and is not trimmed, unlike the text
            ' boxes.
            msg &= "<B>Denomination : </B>" & denomination.Text & vbCrLf
            msg &= "<B>Postcode : </B>" & Trim(postcode.Text) & vbCrLf
            msg &= vbCrLf
            msg &= "This Registration information needs to be posted to the following address" & vbCrLf
            msg &= vbCrLf
            msg &= "<B>Sample Software Services" & vbCrLf
            msg &= "<B>P.O. Box 100" & vbCrLf
            msg &= "<B>Sampletown, Region" & vbCrLf
            msg &= "<B>Country 0000" & vbCrLf

            msg &= vbCrLf
            msg &= "We will send back your permanent registration key after we have received your details." & vbCrLf

            ' The font is set after construction but before Print, so it applies to the whole
            ' sheet.
            Dim TP As New Engine.TextPrint(msg)
            TP.Font = New Font("Times New Roman", 12)
            TP.Print()
            ' This restores the cursor set busy before the message was built, after printing has
            ' finished.
            Call CursorFree()
        End If
    End If
    End Sub

    Private Sub contact_KeyPress(sender As Object, e As KeyPressEventArgs) Handles contact.KeyPress
        ' Enter (character 13) and Escape (character 27) move through a loop of fields: contact,
        ' address1, address2, address3, email_address, phone, denomination, postcode, then back to
        ' contact. Escape here wraps backward to postcode.
        If e.KeyChar = Chr(13) Then address1.Focus()


        If e.KeyChar = Chr(27) Then postcode.Focus()

    End Sub

    Private Sub contact_TextChanged(sender As Object, e As EventArgs) Handles contact.TextChanged

    End Sub

    Private Sub address1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles address1.KeyPress
        If e.KeyChar = Chr(13) Then address2.Focus()


        If e.KeyChar = Chr(27) Then contact.Focus()
    End Sub
    Private Sub address1_TextChanged(sender As Object, e As EventArgs) Handles address1.TextChanged

    End Sub
    Private Sub address2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles address2.KeyPress
        If e.KeyChar = Chr(13) Then address3.Focus()


        If e.KeyChar = Chr(27) Then address1.Focus()
    End Sub
    Private Sub address2_TextChanged(sender As Object, e As EventArgs) Handles address2.TextChanged

    End Sub
    Private Sub address3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles address3.KeyPress
        If e.KeyChar = Chr(13) Then email_address.Focus()


        If e.KeyChar = Chr(27) Then address2.Focus()

    End Sub
    Private Sub address3_TextChanged(sender As Object, e As EventArgs) Handles address3.TextChanged

    End Sub
    Private Sub email_address_KeyPress(sender As Object, e As KeyPressEventArgs) Handles email_address.KeyPress
        If e.KeyChar = Chr(13) Then phone.Focus()


        If e.KeyChar = Chr(27) Then address3.Focus()


    End Sub

    Private Sub email_address_TextChanged(sender As Object, e As EventArgs) Handles email_address.TextChanged

    End Sub

    Private Sub phone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles phone.KeyPress
        If e.KeyChar = Chr(13) Then denomination.Focus()


        If e.KeyChar = Chr(27) Then email_address.Focus()
    End Sub

    Private Sub phone_TextChanged(sender As Object, e As EventArgs) Handles phone.TextChanged

    End Sub

    Private Sub denomination_KeyPress(sender As Object, e As KeyPressEventArgs) Handles denomination.KeyPress
        ' Enter on the denomination box moves on to postcode, so a selection does not end the
        ' keyboard pass through the form.
        If e.KeyChar = Chr(13) Then postcode.Focus()

        If e.KeyChar = Chr(27) Then phone.Focus()
    End Sub

    Private Sub denomination_SelectedIndexChanged(sender As Object, e As EventArgs) Handles denomination.SelectedIndexChanged

    End Sub

    Private Sub postcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles postcode.KeyPress
        ' Enter on the last field wraps to contact and closes the forward loop, so repeated Enter
        ' presses cycle through the fields rather than stopping.
        If e.KeyChar = Chr(13) Then contact.Focus()


        If e.KeyChar = Chr(27) Then denomination.Focus()
    End Sub

    Private Sub postcode_TextChanged(sender As Object, e As EventArgs) Handles postcode.TextChanged

    End Sub
    Private Sub K_Post_Registration_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself once it has closed, so an instance can't be shown again after
        ' closing.
        Dispose()
    End Sub
End Class
