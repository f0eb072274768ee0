''' <summary>
''' Lets the user pick one of the email addresses stored for a single surname group, to replace the
''' address currently shown. On load it shows the current type and address from PassB and PassA,
''' builds a six-column grid and fills it from one query keyed by pass2. Choosing a row, by the
''' Replace button or a double-click, writes its address, type and two hidden code columns back into
''' PassA, PassB, pass2 and pass3, sets pass1 to -1 and closes the form. The shared Pass variables
''' therefore carry input in and the result out, and closing the form always disposes it.
''' </summary>
Public Class Email_Edit_Address
    Private Sub Main_Menu_Group_Email_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)

        Me.InitializeComponent()

        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Main_Menu_Group_Email_Edit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Doubling each ampersand stops the label treating it as a mnemonic prefix, so "A&B"
            ' shows literally; this also changes the shared PassB value itself.
            PassB = Replace(PassB, "&", "&&")

            Label1.Text = PassB + " current email selection:" + Carriage_R + PassA

            Email_List.Columns.Add("send", "Email Address")
            Email_List.Columns.Add("send2", "Type")
            Email_List.Columns.Add("send3", "Owner")
            Email_List.Columns.Add("send4", "Hidden")
            ' The two hidden columns hold codes rather than display text: a source code of 1 for
            ' family, 2 for personal or 3 for business, and a zero-based person index, with -1 for
            ' the family address.
            Email_List.Columns.Add("send5", "forced_list")
            Email_List.Columns.Add("send6", "forced_person")
            Email_List.Columns.Item(0).Width = 400
            Email_List.Columns.Item(1).Width = 125
            Email_List.Columns.Item(2).Width = 175
            Email_List.Columns.Item(3).Width = 100
            Email_List.Columns.Item(4).Width = 100
            Email_List.Columns.Item(4).Visible = False

            Email_List.Columns.Item(5).Width = 100
            Email_List.Columns.Item(5).Visible = False

            Call Common_Scaling.Change_To_Arial_10_Font(Email_List)

            Call load_emails()
        Catch ex As Exception
            Call Error_Control.err("Email edit address load event", ex, "", 0)
        End Try

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub load_emails()

        Call CursorBusy()

        ' Str puts a leading space before a positive number, hence the Trim. MaxRowSV is the last
        ' row index, so it is -1 when nothing matched and both the family block and the loop are
        ' skipped.
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] WHERE [Surname_ID]=" + Str(pass2).Trim + ";")

        Dim type As String
        Dim owner As String
        Dim Hidden As String
        Dim email As String = ""
        Dim forced_person As Integer

        If MaxRowSV > -1 Then
            ' The family address is read from row 0 only, so it is listed once even though the
            ' query repeats it on every person row.
            email = DB_Family_View_Single.ViewSV("Family_email", 0)
            If Len(email) > 0 Then
                type = "Family Email"
                owner = "Family Address"
                If DB_Family_View_Single.ViewSV("Family_Email_hidden", 0) = True Then
                    Hidden = "Yes"
                Else
                    Hidden = "No"
                End If
                Email_List.Rows.Add(New [String]() {email, type, owner, Hidden, 1, -1})
            End If
        End If

        For x = 0 To MaxRowSV
            owner = DB_Family_View_Single.ViewSV("Name", x)
            forced_person = DB_Family_View_Single.ViewSV("Position1", x)
            ' Converts the one-based position to zero-based, so a Position1 of 3 is stored as 2.
            forced_person -= 1
            email = DB_Family_View_Single.ViewSV("Personal_email", x)
            If Len(email) > 0 Then
                If DB_Family_View_Single.ViewSV("Email_hidden", x) = True Then
                    Hidden = "Yes"
                Else
                    Hidden = "No"
                End If
                type = "Personal Email"
                Email_List.Rows.Add(New [String]() {email, type, owner, Hidden, 2, forced_person})
            End If

            email = DB_Family_View_Single.ViewSV("Business_email", x)
            If Len(email) > 0 Then
                If DB_Family_View_Single.ViewSV("Bussiness_Email_hidden", x) = True Then
                    Hidden = "Yes"
                Else
                    Hidden = "No"
                End If
                type = "Business Email"
                Email_List.Rows.Add(New [String]() {email, type, owner, Hidden, 3, forced_person})
            End If

        Next x

        Call CursorFree()

    End Sub

    Private Sub btn_Replace_Click(sender As Object, e As EventArgs) Handles btn_Replace.Click

        If Email_List.CurrentRow IsNot Nothing AndAlso Email_List.CurrentRow.Index > -1 Then

            PassA = Email_List.Item(0, Email_List.CurrentRow.Index).Value
            PassB = Email_List.Item(1, Email_List.CurrentRow.Index).Value

            ' pass2 held the surname ID used by the query; after a choice it holds the source code
            ' instead.
            pass2 = Email_List.Item(4, Email_List.CurrentRow.Index).Value
            pass3 = Email_List.Item(5, Email_List.CurrentRow.Index).Value

            ' Only a non-empty address is accepted; otherwise control falls through to the prompt
            ' below and pass1 is left unchanged.
            If Len(PassA) > 0 Then
                pass1 = -1
                Me.Close()
                Exit Sub
            End If

        End If

        MsgBox("Please select a email address to replace the current email address with.", vbInformation + vbOKOnly, Pc)

    End Sub


    Private Sub Email_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellContentClick
    End Sub

    Private Sub Email_List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellDoubleClick
        ' A double-click reuses the Replace logic; the handler never reads its event arguments, so
        ' Dummy is passed in their place.
        btn_Replace_Click(sender, Dummy)
    End Sub
End Class
