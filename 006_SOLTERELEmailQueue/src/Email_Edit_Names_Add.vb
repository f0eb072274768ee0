''' <summary>
''' Lets the user pick one person and one of that person's stored email addresses to add to the
''' recipient lists of Email_Edit_Names, handing the choice back through shared variables rather
''' than a return value. Load opens the database, fills Available_Names from the names query and
''' selects the first row. That selection fires SelectedIndexChanged, which lists the person's
''' non-empty addresses in Email_address and copies them into email_memory in the same order.
''' Button2 rejects an address already in List_to or List_Bcc, then sets PassA, PassB and pass1 and
''' closes the form; btn_close sets pass1 to 0 instead. Closing the form closes the database that
''' Load opened.
''' </summary>
Public Class Email_Edit_Names_Add
    ''' <summary>
    ''' Holds up to three addresses packed in the same order as the entries in Email_address, so
    ''' Email_address.SelectedIndex indexes it directly; slots left over from a previously selected
    ''' person lie beyond the current list's indexes.
    ''' </summary>
    Dim email_memory(2) As String
    Private Sub Email_Edit_Names_Add_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Email_Edit_Names_DB.Close_Database()
        ' Disposed once ShowDialog has returned: Mono's modal loop still uses the form's handle after closing.
        BeginInvoke(New MethodInvoker(AddressOf Dispose))
    End Sub

    Private Sub Email_Edit_Names_Add_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Auto_Start_Send = 0 Then TopMost = True
    End Sub
    Public Sub New()

        ' Scaling Code
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Scaling Code
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Edit_Names_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim name, surname, full_name, email1, Email2, email3, Error_Location, temp_name As String
            Email_Edit_Names_DB.Open_Database()
            Try


                Email_Edit_Names_DB.OpenSV("SELECT * FROM [Qry_Email_Queue_Load_Names];")
                ' OpenSV sets MaxRowSV to the row count minus one, so an empty query gives -1 and
                ' the loop body never runs.
                For row = 0 To MaxRowSV

                    surname = Email_Edit_Names_DB.ViewSV("Surname", row)
                    name = Email_Edit_Names_DB.ViewSV("Name", row)
                    ' The display text puts the surname first, while temp_name puts the given name
                    ' first; "Name" goes through Given_Name, so with Surname "Lee", Name "Samuel",
                    ' preferred name "Sam" and the hidden flag 0, full_name is "Lee Sam" and
                    ' temp_name is "Sam Lee".
                    full_name = surname & " " & name
                    email1 = Email_Edit_Names_DB.ViewSV("Personal_email", row)
                    Email2 = Email_Edit_Names_DB.ViewSV("Business_email", row)
                    email3 = Email_Edit_Names_DB.ViewSV("Family_email", row)
                    temp_name = name & " " & surname
                    ' The three addresses and temp_name follow the display text, and later code
                    ' reads them back at indexes 1 to 3 and 4 in that order; a missing address
                    ' arrives from ViewSV as Nothing.
                    ListBuild8(Available_Names, full_name, email1, Email2, email3, temp_name)
                Next
                ' Selecting row 0 raises SelectedIndexChanged, so the first person's addresses
                ' appear without a click.
                If Available_Names.Items.Count > 0 Then Available_Names.SelectedIndex = 0
                CursorFree()
            Catch ex As Exception
                Error_Location = ""

                ' An error here ends the handler with the database still open; FormClosed closes
                ' it.
                err("Queue Group Display Load Event", ex, Error_Location, 0) : Exit Sub
            End Try

        Catch ex As Exception
            Dim Error_Location As String
            Error_Location = ""

            err("Email Queue Edit Names Load ", ex, Error_Location, 0) : Exit Sub
        End Try
    End Sub

    Private Sub Available_Names_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Names.DoubleClick
        ' Double-clicking a name acts like pressing Button2 with whatever address is currently
        ' selected in Email_address.
        Button2.PerformClick()
    End Sub
    Private Sub Available_Names_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Names.SelectedIndexChanged
        Try
            Dim email1, email2, email3, error_location As String, row As Integer
            ' Clearing the name selection gives -1; the address list is then left as it is.
            If Available_Names.SelectedIndex <= -1 Then Exit Sub

            Email_address.Items.Clear()


            email1 = ListItemD8(Available_Names, 1, -1) 'Email1
            email2 = ListItemD8(Available_Names, 2, -1) 'Email2
            email3 = ListItemD8(Available_Names, 3, -1) 'Email3

            ' row counts the addresses found and is also the next free slot in email_memory, so
            ' gaps close up: with only business and family addresses, business goes to slot 0 and
            ' family to slot 1, matching their list positions. Len of Nothing is 0, so missing
            ' addresses are skipped.
            row = 0
            If Len(email1) > 0 Then
                Email_address.Items.Add("(Personal Email) " & email1)
                email_memory(row) = email1
                row = row + 1
            End If
            If Len(email2) > 0 Then
                Email_address.Items.Add("(Business Email) " & email2)
                email_memory(row) = email2
                row = row + 1
            End If
            If Len(email3) > 0 Then
                Email_address.Items.Add("(Family Email) " & email3)
                email_memory(row) = email3
                row = row + 1
            End If
            ' With no address, the list gets a single explanatory entry, and disabling Button2
            ' keeps that entry from being passed back as an address.
            If row = 0 Then
                Email_address.Items.Add("No email addresses available for this person " & email3)

                Button2.Enabled = False
            Else
                Button2.Enabled = True
                ' Pre-selects the first address so Button2 can be used straight away.
                If Email_address.Items.Count > 0 Then Email_address.SelectedIndex = 0
            End If
        Catch ex As Exception
            Dim error_location As String
            error_location = ""

            err("Email Queue Edit Names Changed ", ex, error_location, 0) : Exit Sub
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If Email_address.SelectedIndex = -1 Then
                MsgBox("Please select which email address that you wish to add", vbInformation, PC)
                Exit Sub
            End If
            If Available_Names.SelectedIndex = -1 Then
                MsgBox("Please select which persons email address that you wish to add", vbInformation, PC)
                Exit Sub
            End If

            ' PassA receives the given-name-first form, and PassB receives the bare address from
            ' email_memory rather than the labelled list text.
            PassA = ListItemD8(Available_Names, 4, -1) 'Name of the person
            PassB = email_memory(Email_address.SelectedIndex)


            Dim test_email As String = PassB
            ' ok starts at 0; -1 marks an exact match of PassB against any entry already in the To
            ' or Bcc list of Email_Edit_Names.
            Dim ok As Integer
            For i = 0 To Email_Edit_Names.List_to.Items.Count - 1
                test_email = ListItemD9(Email_Edit_Names.List_to, i)
                If PassB = test_email Then
                    ok = -1
                    Exit For
                End If
            Next
            For i = 0 To Email_Edit_Names.List_Bcc.Items.Count - 1
                test_email = ListItemD9(Email_Edit_Names.List_Bcc, i)
                If PassB = test_email Then
                    ok = -1
                    Exit For
                End If
            Next
            If ok = -1 Then
                MsgBox("The selected email address is already attached to the email, please select another email address", vbInformation, PC)
                Exit Sub
            End If


            ' pass1 records the chosen radio button as 1, 2 or 3 for the caller to read, together
            ' with PassA and PassB, after the form closes.
            If RadioButton1.Checked = True Then pass1 = 1
            If RadioButton2.Checked = True Then pass1 = 2
            If RadioButton3.Checked = True Then pass1 = 3


            Close()

        Catch ex As Exception
            Dim error_location As String
            error_location = ""

            err("Email Edit Names Add Button2  ", ex, error_location, 0) : Exit Sub
        End Try
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' 0 distinguishes cancelling from the values 1 to 3 that Button2 sets.
        pass1 = 0
        Close()
    End Sub

    Private Sub Email_address_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Email_address.DoubleClick
        ' This calls the handler directly, so the enabled check here is what keeps the no-address
        ' entry from being added.
        If Button2.Enabled = True Then Button2_Click(sender, Dummy)
    End Sub

    Private Sub Email_address_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_address.SelectedIndexChanged

    End Sub
End Class
