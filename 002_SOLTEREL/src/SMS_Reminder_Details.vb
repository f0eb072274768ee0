''' <summary>
''' Lets the user pick one of a family's stored contact numbers as a replacement for the SMS number
''' on a roster reminder. On load it shows the name, the duties and the current mobile passed in
''' through the shared variables PassA, PassB and PassC. It then queries the family by the surname
''' ID in pass2 and fills the grid with family-level and per-person numbers. Two hidden columns keep
''' a type code and a zero-based person position for each number. Replace overwrites PassA and PassB
''' with the chosen number and type, sets pass1 to True and closes, so the caller sets these
''' variables before showing the form and reads them after it closes.
''' </summary>
Public Class SMS_Reminder_Details
    '--------------closing the form--------------------
    Private Sub SMS_Reminder_Details_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so each showing needs a new instance.
        Me.Dispose()
    End Sub
    '--------------- key down -----------------------
    Private Sub SMS_Reminder_Details_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()


        ' One scaling call runs before the designer creates the controls and the other runs after,
        ' so InitializeComponent must stay between them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SMS_Reminder_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim err_description As String
        Try
            Call LoadHelp(Me)
            Name_label.Text = PassA
            Text = Me.Text
            ' PassB holds the duties joined by semicolons, for example "Reader;Usher" gives two
            ' list items; an empty PassB still gives one blank item.
            Dim Pass As String() = PassB.Split(";")
            For i = 0 To UBound(Pass)
                duty_List.Items.Add(Pass(i))
            Next
            If Len(PassC) > 0 Then
                Mobile.Text = PassC
            Else
                Mobile.Text = ""
            End If
            Sms_List.Columns.Add("send", "Phone Number")
            Sms_List.Columns.Add("send2", "Type")
            Sms_List.Columns.Add("send3", "Owner")
            Sms_List.Columns.Add("send4", "Hidden")
            ' The two hidden columns keep, for each number, a type code and the owner's zero-based
            ' position, or -1 for family numbers.
            Sms_List.Columns.Add("send5", "forced_list")
            Sms_List.Columns.Add("send6", "forced_person")
            Sms_List.Columns(0).Width = 300
            Sms_List.Columns(1).Width = 125
            Sms_List.Columns(2).Width = 175
            Sms_List.Columns(3).Width = 100
            Sms_List.Columns(4).Width = 100
            Sms_List.Columns(4).Visible = False
            Sms_List.Columns(5).Width = 100
            Sms_List.Columns(5).Visible = False
            Call Change_To_Arial_10_Font(Sms_List)
            Call load_Sms()

        Catch ex As Exception
            err_description = ""
            ' Any failure while loading is reported under this caption, with an empty extra
            ' description.
            err("Roster Reminder change SMS details", ex, err_description, 0)
        End Try
    End Sub

    Private Sub load_Sms()

        Call CursorBusy()

        Dim A As String
        Dim T As String
        Dim N As String
        Dim hide_ As String
        Dim person_pos As Integer


        Call OpenSV("SELECT * FROM [Qry_sms_Main_Menu_Group] WHERE [Surname_ID]=" & Trim(Str(pass2)) & ";")

        A = ""
        ' Family numbers are read once from the first row only, and none are added when the query
        ' returns no rows; a blank field adds no row.
        If MaxRowSV > -1 Then
            '---------family mobile--------------
            A = ViewSV("Family_mobile", 0)
            If Len(A) > 0 Then
                T = "Family Mobile"
                N = "Family Mobile"
                If ViewSV("Family_mobile_hidden", 0) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                ' Type codes are 1 family mobile, 3 family phone, 4 family fax, 2 personal mobile,
                ' 5 business phone and 6 business fax.
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 1, -1})
            End If
            '---------Family phone-------------
            A = ViewSV("Phone", 0)
            If Len(A) > 0 Then
                If ViewSV("Phone_hidden", 0) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                T = "Family Phone"
                N = "Family Phone"
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 3, -1})
            End If
            '---------Family fax-------------
            A = ViewSV("Family_Fax", 0)
            If Len(A) > 0 Then
                If ViewSV("Family_fax_hidden", 0) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                T = "Family Fax"
                N = "Family Fax"
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 4, -1})
            End If
        End If
        '-------------Person --------------
        For i = 0 To MaxRowSV
            N = ViewSV("Name", i)
            person_pos = ViewSV("Position1", i)
            ' Position1 counts from 1, so a stored 3 becomes 2 in the forced_person column.
            person_pos = person_pos - 1
            A = ViewSV("mobile_phone", i)
            If Len(A) > 0 Then
                If ViewSV("mobile_hidden", i) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                T = "Personal Mobile"
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 2, person_pos})
            End If
            A = ViewSV("Business_phone", i)
            If Len(A) > 0 Then
                If ViewSV("Bussiness_phone_hidden", i) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                T = "Business Phone"
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 5, person_pos})
            End If
            A = ViewSV("Business_fax", i)
            If Len(A) > 0 Then
                If ViewSV("Bussiness_fax_hidden", i) = True Then
                    hide_ = "Yes"
                Else
                    hide_ = "No"
                End If
                T = "Business Fax"
                Sms_List.Rows.Add(New String() {A, T, N, hide_, 6, person_pos})
            End If
        Next
        If Sms_List.Rows.Count > 0 Then
            ' Adding rows makes the first one current and selected; clearing that selection leaves
            ' nothing highlighted until the user chooses a row.
            Sms_List.Rows(Sms_List.CurrentRow.Index).Selected = False
        End If
        Call CursorFree()
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()

    End Sub

    Private Sub btn_Replace_Click(sender As Object, e As EventArgs) Handles btn_Replace.Click
        ' Only the number and type text go back to the caller; the hidden code and position
        ' columns are not passed on.
        PassA = Sms_List.Rows(Sms_List.CurrentRow.Index).Cells(0).Value
        PassB = Sms_List.Rows(Sms_List.CurrentRow.Index).Cells(1).Value
        ' pass1 set to True tells the caller a replacement was chosen; closing by any other way
        ' leaves it unchanged.
        pass1 = True
        Me.Close()
    End Sub

    Private Sub Sms_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_List.CellContentClick

    End Sub

    Private Sub Sms_List_GotFocus(sender As Object, e As EventArgs) Handles Sms_List.GotFocus
        ' Replace becomes usable once the grid gets focus, so a row is current before its values
        ' are read.
        btn_Replace.Enabled = True
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
End Class
