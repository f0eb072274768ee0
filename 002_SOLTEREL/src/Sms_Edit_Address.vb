''' <summary>
''' Shows every phone and fax number on record for one family and lets the user pick one to replace
''' the current number. On load, pass2 supplies the surname ID for the query, and PassA and PassB
''' fill the caption. Family-level numbers come once from the first result row, and personal numbers
''' come from every row. Choosing a row, by button or double click, writes its number, type label
''' and two hidden codes into PassA, PassB, pass2 and pass3, sets pass1 to -1 and closes, leaving
''' the result in those shared variables.
''' </summary>
Public Class Sms_Edit_Address
    Private Sub Main_Menu_Group_Email_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me) ' must be here so initalisation code to set that mode is run first before initalising componets
        InitializeComponent()
        ' Rescaling runs after InitializeComponent so it acts on the controls the designer has
        ' just created.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Main_Menu_Group_Email_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Doubling each ampersand stops the label treating it as a mnemonic prefix, so a name
            ' such as "Smith & Jones" shows its ampersand instead of underlining the next letter.
            PassB = Replace(PassB, "&", "&&")
            Label1.Text = PassB & " current phone number selection:" & Carriage_R & PassA

            'PassA = email_Address, PassB = Name of person for this email, Pass1=1
            Sms_List.Columns.Add("send", "Phone Number")
            Sms_List.Columns.Add("send2", "Type")
            Sms_List.Columns.Add("send3", "Owner")
            Sms_List.Columns.Add("send4", "Hidden")
            Sms_List.Columns.Add("send5", "forced_list")
            Sms_List.Columns.Add("send6", "forced_person")

            ' Column order matters, because the replace handler reads the number, type label and
            ' the two code columns by index 0, 1, 4 and 5.
            Sms_List.Columns.Item(0).Width = 300
            Sms_List.Columns.Item(1).Width = 125
            Sms_List.Columns.Item(2).Width = 175
            Sms_List.Columns.Item(3).Width = 100
            Sms_List.Columns.Item(4).Width = 100
            ' Columns 4 and 5 are hidden but still hold the codes that the replace handler copies
            ' into pass2 and pass3.
            Sms_List.Columns.Item(4).Visible = False
            Sms_List.Columns.Item(5).Width = 100
            Sms_List.Columns.Item(5).Visible = False
            Common_Scaling.Change_To_Arial_10_Font(Sms_List) ' make all text in table arial 10

            load_Sms()

        Catch ex As Exception
            ' Any exception while building the grid or loading data is passed to err with this
            ' label.
            err("SMS edit address load event", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub load_Sms()
        Dim email_address As String = ""
        Dim name_of_list As String = ""
        Dim Owner As String = ""
        Dim hidden As String = ""

        Dim kind As Integer

        Dim Cli As Integer

        CursorBusy()

        ' pass2 holds the surname ID here. Str gives a leading space for positive numbers, so
        ' Str(42) is " 42", and Trim turns it into "42" for the WHERE clause.
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_sms_Main_Menu_Group] WHERE [Surname_ID]=" & Trim(Str(pass2)) & ";")

        ' Family-level numbers are read only from row 0 and only when the query returned at least
        ' one row. Each is skipped if empty.
        If MaxRowSV > -1 Then

            ' Family File

            email_address = DB_Family_View_Single.ViewSV("Family_mobile", 0) ' remember AFS file indexes start at 0
            If Len(email_address) > 0 Then
                name_of_list = "Family Mobile"
                Owner = "Family Mobile"
                If (DB_Family_View_Single.ViewSV("Family_mobile_hidden", 0) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                ' Column 4 gets a type code: 1 family mobile, 3 family phone and 4 family fax,
                ' with 2, 5 and 6 used for the personal entries below. Column 5 gets -1 for family
                ' entries.
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 1, -1})
            End If

            email_address = DB_Family_View_Single.ViewSV("Phone", 0)
            If Len(email_address) > 0 Then
                If (DB_Family_View_Single.ViewSV("Phone_hidden", 0) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                name_of_list = "Family Phone"
                Owner = "Family Phone"
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 3, -1})
            End If

            email_address = DB_Family_View_Single.ViewSV("Family_Fax", 0)
            If Len(email_address) > 0 Then
                If (DB_Family_View_Single.ViewSV("Family_fax_hidden", 0) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                name_of_list = "Family Fax"
                Owner = "Family Fax"
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 4, -1})
            End If

        End If

        ' Persnal Numbers

        For Cli = 0 To MaxRowSV
            ' Each query row adds its owner's personal numbers. With MaxRowSV at -1 the loop never
            ' runs and no personal rows are added.
            Owner = DB_Family_View_Single.ViewSV("Name", Cli)
            kind = DB_Family_View_Single.ViewSV("Position1", Cli)  ' remember AFS file indexes start at 0
            ' The stored position is shifted down by one, so a Position1 of 3 becomes 2 in the
            ' hidden forced_person column, which is later copied into pass3.
            kind = kind - 1

            email_address = DB_Family_View_Single.ViewSV("mobile_phone", Cli)
            If Len(email_address) > 0 Then
                If (DB_Family_View_Single.ViewSV("mobile_hidden", Cli) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                name_of_list = "Personal Mobile"
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 2, kind})
            End If

            email_address = DB_Family_View_Single.ViewSV("Business_phone", Cli)
            If Len(email_address) > 0 Then
                If (DB_Family_View_Single.ViewSV("Bussiness_phone_hidden", Cli) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                name_of_list = "Business Phone"
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 5, kind})
            End If

            email_address = DB_Family_View_Single.ViewSV("Business_fax", Cli)
            If Len(email_address) > 0 Then
                If (DB_Family_View_Single.ViewSV("Bussiness_fax_hidden", Cli) = True) Then
                    hidden = "Yes"
                Else
                    hidden = "No"
                End If
                name_of_list = "Business Fax"
                Sms_List.Rows.Add(New String() {email_address, name_of_list, Owner, hidden, 6, kind})
            End If

        Next

        CursorFree()

    End Sub
    Private Sub btn_Replace_Click(sender As Object, e As EventArgs) Handles btn_Replace.Click

        'PassA = email_Address, PassB = Name of person for this email

        If Sms_List.CurrentRow IsNot Nothing AndAlso Sms_List.CurrentRow.Index > -1 Then
            PassA = Sms_List.Item(0, Sms_List.CurrentRow.Index).Value
            PassB = Sms_List.Item(1, Sms_List.CurrentRow.Index).Value
            ' pass2 is reused as output, so the surname ID it held on entry is replaced by the
            ' row's type code.
            pass2 = Sms_List.Item(4, Sms_List.CurrentRow.Index).Value
            pass3 = Sms_List.Item(5, Sms_List.CurrentRow.Index).Value
            If Len(PassA) > 0 Then
                ' Setting pass1 to -1 marks that a selection was made. Closing through Btn_Close
                ' leaves pass1 as it was.
                pass1 = -1 'save was clicked
                Me.Close()
                Exit Sub
            End If
        End If

        ' Reached when no row is current or the chosen number is empty.
        MsgBox("Please select a phone number to replace the current phone number with.", MsgBoxStyle.Information, Pc)

    End Sub
    Private Sub Email_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_List.CellContentClick

    End Sub
    Private Sub Email_List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_List.CellDoubleClick
        ' Double clicking reuses the replace logic. Dummy is passed as the event arguments, which
        ' that handler never reads.
        btn_Replace_Click(sender, Dummy)
    End Sub

End Class
