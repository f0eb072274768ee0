''' <summary>
''' A picker dialog that lists people and copies the names the user checks into the shared
''' Global_listbox. On load, Group_Filter is filled with fixed categories (item data 0 to 5, plus 6
''' for "Everyone" when Main_menu_decease_archive is True). Family groups follow, with their
''' family_group_id as item data, if Secure_Test(60) returns 0. Each change of selection runs
''' load_people, which builds a query from the selected index and item data, runs it through OpenSV
''' and fills Available_Members. The loading flag keeps the change handler from querying while the
''' combo is being built. Import sets pass1 and Cancel sets pass3 before the form closes.
''' </summary>
Public Class Venue_Setup_People

    Dim loading As Integer

    Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Registry_Family_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    Private Sub Registry_Family_Add_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Registry_Family_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Call Common_Scaling.Change_To_Arial_10_Font(Available_Members)

            ' Raised before the combo is filled so that adding items cannot trigger
            ' Group_Filter_SelectedIndexChanged and a premature query.
            loading = True

            Call Help_Setup.LoadHelp(Me)

            Call Common_Combobox.ComboBuild(Group_Filter, "All Families", 0)
            Call Common_Combobox.ComboBuild(Group_Filter, "Active Families", 1)
            Call Common_Combobox.ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            Call Common_Combobox.ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            Call Common_Combobox.ComboBuild(Group_Filter, "Prospect Families", 4)
            Call Common_Combobox.ComboBuild(Group_Filter, "Archive Families", 5)
            ' "Everyone" gets index 6 only under this flag, and load_people checks the same flag
            ' to tell index 6 apart from the first family group.
            If Main_menu_decease_archive = True Then Call Common_Combobox.ComboBuild(Group_Filter, "Everyone", 6)

            suppress_security_message = True
            ' When the check fails, a single "Security Restriction" entry is added instead of the
            ' groups, and the change handler intercepts it.
            If Secure_Test(60) = 0 Then
                Call OpenSV("Qry_family_group_list")
                For i = 0 To MaxRowSV
                    Call Common_Combobox.ComboBuild(Group_Filter, ViewSV("Group1", i), ViewSV("family_group_id", i))
                Next
            Else
                Call Common_Combobox.ComboBuild(Group_Filter, "Security Restriction", 0)
            End If
            suppress_security_message = False

            ' Cleared before the next assignment so that selecting index 1 does fire the change
            ' handler, and the dialog opens showing "Active Families".
            loading = False

            Group_Filter.SelectedIndex = 1

        Catch ex As Exception
            Call err("Venue Setup Adding People load", ex, "", 0)
        End Try

    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        Try
            If loading = True Then Exit Sub

            ' Choosing the placeholder shows the message and resets to index 0. Because loading is
            ' False, that reset re-enters this handler and loads "All Families".
            If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", MsgBoxStyle.Information, Pc)
                Group_Filter.SelectedIndex = 0
                Exit Sub
            End If

            Call load_people()
            If Available_Members.Items.Count > 0 Then
                Available_Members.SelectedIndex = 0
                label_files.Text = "People Found Total = " & Available_Members.Items.Count
            Else
                label_files.Text = "People Found Total = 0"
            End If

        Catch ex As Exception
            Call err("Venue Setup Adding People Contact index change", ex, "", 0)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

    Private Sub load_people()
        Try
            Dim sql = ""
            Available_Members.Items.Clear()
            ' Without the flag, index 6 is the first family group and takes the Else branch. With
            ' the flag, index 6 is "Everyone" and family groups start at 7.
            If Group_Filter.SelectedIndex < 6 OrElse (Main_menu_decease_archive = True AndAlso Group_Filter.SelectedIndex = 6) Then

                ' For the fixed entries the item data equals the index. Cases 1 to 5 filter
                ' [condition] as 0, 1, 0 or 1, 2 and 3 respectively. Cases 0 to 5 exclude deceased
                ' and archived people, while case 6 applies no filter.
                Select Case ComboItemD(Group_Filter, -1)
                    Case 0
                        sql = "SELECT * FROM [qry_Pastoral_address_book_include_decease] where [Decease]=0 and [Archive]=0;"
                    Case 1
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0;"
                    Case 2
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0;"
                    Case 3
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0) and [Decease]=0 and [Archive]=0;"
                    Case 4
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0;"
                    Case 5
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0;"
                    Case 6
                        sql = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                End Select
            Else

                ' Str gives positive numbers a leading space that Trim removes; for example, id 42
                ' becomes " 42" and then "42" in the WHERE clause. Only members with Position1 of
                ' 1 or 2 are listed.
                Dim parent_id As Long = ComboItemD(Group_Filter, -1)
                sql = "SELECT * FROM [Qry_group_edit_load_family_group_With_Decease] WHERE [family_group_ID]=" _
                  & Trim(Str(parent_id)) & " AND (Position1=1 or Position1=2) and [Decease]=0 and [Archive]=0;"
            End If

            Call OpenSV(sql)
            sql = ""

            For i = 0 To MaxRowSV

                ' Each row becomes an item that shows "Surname Name" and carries Surname_id as its
                ' data.
                Available_Members.Items.Add(New Common_ListItem.ItemData(ViewSV("Surname", i) & " " & ViewSV("Name", i), ViewSV("Surname_id", i)))

            Next

        Catch ex As Exception
            Dim strError = ""

            Call err("Venue Setup Adding People Connect people", ex, strError, 0)
        End Try

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Cancel.Click
        ' Cancel and import report their outcome through separate shared flags, pass3 here and
        ' pass1 in btn_import_Click.
        pass3 = True
        Me.Close()
    End Sub

    Private Sub btn_Connect_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_import_Click(sender As System.Object, e As System.EventArgs) Handles btn_import.Click
        Dim strText As String, intIndex As Integer

        If Available_Members.CheckedItems.Count = 0 Then
            MsgBox("You need to choose which people that you wish to import before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        strText = ""

        ' Cleared first so that only this import's choices remain. Each entry is the item's
        ' ToString text, not its Surname_id.
        Global_listbox.Items.Clear()
        For Each objItem In Available_Members.CheckedItems

            intIndex = Available_Members.Items.IndexOf(objItem)
            strText = Available_Members.Items.Item(intIndex).ToString
            Global_listbox.Items.Add(strText)

        Next

        pass1 = True

        Me.Close()
    End Sub

    Private Sub Available_Members_ItemCheck(sender As System.Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles Available_Members.ItemCheck


    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Available_Members.SelectedIndexChanged

    End Sub
End Class
