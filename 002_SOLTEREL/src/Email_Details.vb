''' <summary>
''' A form that shows a person's name from PassA and their duties from PassB, shows PassC in the
''' email label, and lists that person's family, personal and business email addresses in a grid,
''' using a query keyed on pass2. Choosing a row and pressing Replace copies its address and
''' category into PassA and PassB, sets pass1 to -1 and closes the form, so the caller reads those
''' shared values afterwards. Key presses and the help button pass the form's Tag to the help
''' routines.
''' </summary>
Public Class Email_Details

    Private Sub SMS_Reminder_Details_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the form instance cannot be shown again, so callers need a new
        ' instance each time.
        Me.Dispose()
    End Sub

    Private Sub Email_Reminder_Details_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' The two scaling calls bracket InitializeComponent, so keep this order when adding setup
        ' code.
        Common_Scaling.Scale_Mode_Auto_Set(Me)     'needed to auto-gen scale equations
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Common_Scaling.Scale_Mode_Rescale_Set(Me)  'needed for manual rescale eqns.

    End Sub
    Private Sub SMS_Reminder_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Call Help_Setup.LoadHelp(Me)

            Name_label.Text = PassA

            ' Each semicolon-separated part becomes one list item, including empty parts, so
            ' "A;;B" gives three items with a blank in the middle.
            Dim DutyList As String() = PassB.Split(";")
            For i As Integer = 0 To UBound(DutyList)
                duty_List.Items.Add(DutyList(i))
            Next

            If Len(PassC) > 0 Then
                Email_label.Text = PassC
            Else
                Email_label.Text = ""
            End If

            ' This runs after the list is filled, so the list keeps single ampersands while the
            ' shared value changes, e.g. "A&B" becomes "A&&B".
            PassB = Replace(PassB, "&", "&&")

            Email_List.Columns().Add("send", "Email Address")
            Email_List.Columns().Add("send2", "Type")
            Email_List.Columns().Add("send3", "Owner")
            Email_List.Columns().Add("send4", "Hidden")
            Email_List.Columns().Add("send5", "forced_list")
            Email_List.Columns().Add("send6", "forced_person")

            Email_List.Columns(0).Width = 400
            Email_List.Columns(1).Width = 125
            Email_List.Columns(2).Width = 175
            Email_List.Columns(3).Width = 100

            ' The hidden columns hold the source kind (1 family, 2 personal, 3 business) and a
            ' zero-based position, which is -1 for the family row.
            Email_List.Columns(4).Width = 100
            Email_List.Columns(4).Visible = False
            Email_List.Columns(5).Width = 100
            Email_List.Columns(5).Visible = False

            Call Change_To_Arial_10_Font(Email_List)


            Call load_emails()

        Catch ex As Exception
            ' Any failure is reported, and the rest of the setup, including loading emails, is
            ' skipped.
            Call Error_Control.err("Roster Reminder change email details", ex, "", 0)
            Exit Sub
        End Try

    End Sub

    Private Sub load_emails()

        Call CursorBusy()

        ' Str puts a leading space before a non-negative number, so Trim turns 42 from " 42" into
        ' "42".
        OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] WHERE [Surname_ID]=" & Trim(Str(pass2)) & ";")
        Dim e_details As String = ""
        Dim address As String
        ' MaxRowSV is -1 when no rows came back, and the family email is read from row 0 only,
        ' giving at most one family row.
        If MaxRowSV > -1 Then
            e_details = ViewSV("Family_email", 0)

            If Len(e_details) > 0 Then

                Dim cat As String = "Family Email"
                address = "Family Address"
                Dim hidden As String
                If ViewSV("Family_Email_hidden", 0) = True Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If

                Email_List.Rows.Add({e_details, cat, address, hidden, 1, -1})


            End If
        End If
        For i = 0 To MaxRowSV
            address = ViewSV("Name", i)
            ' Position1 is one-based, so 3 is stored as 2.
            Dim row As Integer = ViewSV("Position1", i)
            row -= 1
            e_details = ViewSV("Personal_email", i)

            If Len(e_details) > 0 Then

                Dim cat As String = "Personal Email"
                Dim hidden As String
                If ViewSV("Email_hidden", i) = True Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If

                Email_List.Rows.Add({e_details, cat, address, hidden, 2, row})


            End If

            e_details = ViewSV("Business_email", i)

            If Len(e_details) > 0 Then

                Dim cat As String = "Business Email"
                Dim hidden As String
                If ViewSV("Bussiness_Email_hidden", i) = True Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                Email_List.Rows.Add({e_details, cat, address, hidden, 3, row})
            End If
        Next

        ' This clears the default highlight so no row looks chosen, but CurrentRow is still set,
        ' so Replace works even without a click.
        If Email_List.Rows.Count > 0 Then
            Email_List.Rows(Email_List.CurrentRow.Index).Selected = False
        End If

        Call CursorFree()


    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_Replace_Click(sender As Object, e As EventArgs) Handles btn_Replace.Click

        ' With no current row, the shared values are left untouched.
        If Email_List.CurrentRow Is Nothing Then Exit Sub

        PassA = Email_List.Rows(Email_List.CurrentRow.Index).Cells(0).Value   'email address
        PassB = Email_List.Rows(Email_List.CurrentRow.Index).Cells(1).Value   'cat
        ' Only this path changes PassA, PassB and pass1, so closing any other way leaves them as
        ' they were.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Email_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellContentClick

    End Sub

    Private Sub Email_List_GotFocus(sender As Object, e As EventArgs) Handles Email_List.GotFocus
        ' Replace is enabled as soon as the grid gains focus.
        btn_Replace.Enabled = True
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

    Private Sub duty_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles duty_List.SelectedIndexChanged

    End Sub
End Class
