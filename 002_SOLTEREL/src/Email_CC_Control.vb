''' <summary>
''' Lets the user choose people to copy on an email. A filter combo picks a set of families or a
''' family group, and load_people queries the matching people, listing each one that has an address.
''' The user ticks rows, and closing copies the ticked rows into the shared CC_Email_DataTable for
''' the caller to read; disposing the form empties that table again. Grid columns are used by
''' position throughout: 0 tick box, 1 surname, 2 given name, 3 address, 4 address kind, 5 person
''' id. The loaded flag makes the Load handler exit if it fires after the form has been shown.
''' </summary>
Public Class Email_CC_Control
    ''' <summary>
    ''' Stays 0 until Shown stores True in it, which as an Integer becomes -1, the value the Load
    ''' handler tests for.
    ''' </summary>
    Dim loaded As Integer

    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Email_CC_Control_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ''''''''''''''
        'PURPOSE: tidy up the dataset
        'ON Close
        ''''''''''''''
        On Error Resume Next
        ' On Error Resume Next lets disposal finish even if clearing or resetting the table raises
        ' an error.
        CC_Email_DataTable.Columns.Clear()
        CC_Email_DataTable.Reset()
    End Sub

    Private Sub Email_CC_Control_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub


    Private Sub Email_CC_Control_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If loaded = -1 Then Exit Sub

            Call LoadHelp(Me)

            ' Load starts from an empty shared table so no rows or columns from an earlier use of
            ' the dialog remain.
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()

            Call Change_To_Arial_10_Font(Email_CC)

            ' Passing 0 disables the controls and clears the grid until a filter produces at least
            ' one row.
            Call Switch_CC_Active(0)

            Call Load_Input_Options()

            ' Setting index 0 raises SelectedIndexChanged, which runs load_people, so the grid
            ' fills with All Families when the dialog opens.
            Group_Filter.SelectedIndex = 0
        Catch ex As Exception
            Dim pass As String = ""
            err("Load CC", ex, pass, 0)
        End Try
    End Sub


    Sub Load_Input_Options()
        ' The item data 0 to 6 of the fixed entries is what load_people reads as filter1, so each
        ' entry's text and number must stay paired with the matching query branch there.
        Call ComboBuild(Group_Filter, "All Families", 0)
        Call ComboBuild(Group_Filter, "Active Families", 1)
        Call ComboBuild(Group_Filter, "Privacy Request by Family", 2)
        Call ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
        Call ComboBuild(Group_Filter, "Prospect Families", 4)
        Call ComboBuild(Group_Filter, "Archive Families", 5)
        ' Everyone exists only when Main_menu_decease_archive is True, and load_people checks the
        ' same flag before treating index 6 as a fixed filter.
        If Main_menu_decease_archive = True Then Call ComboBuild(Group_Filter, "Everyone", 6)
        ' The flag is raised only around the Secure_Test call and is set back to 0 afterwards.
        suppress_security_message = True
        If Secure_Test(60) = 0 Then
            Call OpenSV("Qry_family_group_list")
            For QR = 0 To MaxRowSV
                ' Each group entry carries its family_group_id as item data, which load_people
                ' puts into the group query.
                Call ComboBuild(Group_Filter, ViewSV("Group1", QR), ViewSV("family_group_id", QR))
            Next QR
        Else
            ' This placeholder is recognised by its text in Group_Filter_SelectedIndexChanged, not
            ' by its item data.
            Call ComboBuild(Group_Filter, "Security Restriction", 0)
        End If

        suppress_security_message = 0

    End Sub


    Sub Switch_CC_Active(mode As Integer)
        ' True converts to -1, so only a mode of -1 enables the controls; 0 or any other value
        ' takes the disabling branch.
        If mode = True Then
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
            btn_tag.Enabled = True
            btn_untag.Enabled = True
            CC_Message.Enabled = True
            Email_CC.Enabled = True
            Email_CC.EnableHeadersVisualStyles = True

            Email_CC.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            Email_CC.ClearSelection()
            ' Enabling resets every row's text to black, undoing the gray look left by the
            ' disabled state.
            For i = 0 To (Email_CC.Rows.Count - 1)
                Email_CC.Rows.Item(i).DefaultCellStyle.ForeColor = Color.Black

            Next
        Else
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            btn_tag.Enabled = False
            btn_untag.Enabled = False
            CC_Message.Enabled = False
            Email_CC.Enabled = False
            ' Disabling also empties the grid, so rows never stay visible while the controls are
            ' inactive.
            Email_CC.Rows.Clear()
            Email_CC.EnableHeadersVisualStyles = False
            Email_CC.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

            Email_CC.ClearSelection()

        End If
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Try
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()
            ' These names and types set the shape the caller reads, and the column order matches
            ' the Rows.Add call below.
            CC_Email_DataTable.Columns.Add("Surname", GetType(String))
            CC_Email_DataTable.Columns.Add("Given", GetType(String))
            CC_Email_DataTable.Columns.Add("Email_Address", GetType(String))
            CC_Email_DataTable.Columns.Add("Person_id", GetType(Integer))
            For i = 0 To (Email_CC.Rows.Count - 1)

                If Email_CC.Item(0, i).Value = True Then
                    Dim Surname As String = Email_CC.Rows.Item(i).Cells(1).Value
                    Dim Given As String = Email_CC.Rows.Item(i).Cells(2).Value
                    Dim E_mail As String = Email_CC.Rows.Item(i).Cells(3).Value
                    ' Val turns the cell into a number, giving 0 when the cell is empty or not
                    ' numeric.
                    Dim P_id As Integer = Val(Email_CC.Rows.Item(i).Cells(5).Value)
                    CC_Email_DataTable.Rows.Add(Surname, Given, E_mail, P_id)
                End If
            Next

            ' Closing the dialog leaves the form undisposed, so the caller can still read the shared table.
            ' Disposing the form empties it.
            Close()
        Catch ex As Exception
            Dim pass As String = ""
            err("Add CC list", ex, pass, 0)
        End Try
    End Sub


    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", vbInformation, Pc)
            ' Resetting the index raises this event again, which then loads All Families.
            Group_Filter.SelectedIndex = 0
            Exit Sub
        End If
        Call load_people()
    End Sub

    Sub load_people()
        Try
            Dim ssql = ""
            Email_CC.Rows.Clear()


            ' Indexes 0 to 5 are always fixed filters; index 6 is a fixed filter only when
            ' Everyone was added, and otherwise it is the first family group.
            If Group_Filter.SelectedIndex < 6 OrElse (Main_menu_decease_archive = True AndAlso Group_Filter.SelectedIndex = 6) Then

                Dim filter1 As Object = ComboItemD(Group_Filter, -1)
                ' For example, Prospect Families has item data 4, which selects condition = 2;
                ' when Main_menu_decease_archive is True the query also requires Decease=0 and
                ' Archive=0.
                If filter1 = 0 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book_include_decease] where [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                    End If
                ElseIf filter1 = 1 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;"
                    End If

                ElseIf filter1 = 2 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;"
                    End If
                ElseIf filter1 = 3 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0) and [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);"
                    End If
                ElseIf filter1 = 4 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;"
                    End If
                ElseIf filter1 = 5 Then
                    If Main_menu_decease_archive = True Then
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0;"
                    Else
                        ssql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;"
                    End If
                ElseIf filter1 = 6 Then
                    ssql = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                End If
            Else 'a group load
                Dim FAMILY_GROUP As Long = ComboItemD(Group_Filter, -1)
                ' Str puts a leading space before a positive number, so 12 becomes " 12" and Trim
                ' removes the space; only members with Position1 of 1 or 2 are read.
                ssql = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(FAMILY_GROUP)) & " AND (Position1=1 or Position1=2);"
            End If
            ' OpenSV4 runs before OpenSV(ssql), and the loop then walks rows 0 to MaxRowSV through
            ' ViewSV.
            Call OpenSV4("Qry_Email_Main_Menu_Group")
            Call OpenSV(ssql)
            ssql = ""

            Dim emailType As String = ""
            Call CursorBusy()

            For QR = 0 To MaxRowSV
                Dim surname As String = ViewSV("Surname", QR)
                Dim given As String = ViewSV("Name", QR)
                Dim P_id As Integer = ViewSV("Person_id", QR)

                'E-mail
                Dim Email_Address As String = Find_Cc_Email(P_id, emailType)  'Email Address
                ' Only people with an address are listed; Find_Cc_Email sets emailType whenever it
                ' returns an address, so a value left from an earlier person is never shown.
                If Len(Email_Address) > 0 Then
                    Email_CC.Rows.Add(New Object() {False, surname, given, Email_Address, emailType, P_id})
                End If
            Next QR

            ' An empty result leaves the tagging buttons and the grid disabled.
            If Email_CC.Rows.Count > 0 Then
                Call Switch_CC_Active(True)
            Else
                Call Switch_CC_Active(0)
            End If

            Call CursorFree()

        Catch ex As Exception
            ' The cursor is freed on the error path as well, so a failed load does not leave it
            ' busy.
            Call CursorFree()
            Dim pass As String = ""
            err("CC load Files", ex, pass, 0)
        End Try
    End Sub

    Private Sub Email_CC_Control_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Load has already run by the time Shown fires, so this value only matters if Load is
        ' raised again.
        loaded = True
    End Sub

    Private Sub Email_CC_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_CC.CellContentClick

    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        For QR = 0 To Email_CC.RowCount - 1
            ' load_people adds rows only when they have an address, so in practice every row is
            ' ticked; the check skips any row whose address cell is empty.
            If Len(Email_CC.Item(3, QR).Value) > 0 Then
                Email_CC.Item(0, QR).Value = True
            End If
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        For QR = 0 To Email_CC.RowCount - 1
            If Len(Email_CC.Item(3, QR).Value) > 0 Then
                Email_CC.Item(0, QR).Value = False
            End If
        Next
    End Sub

    Function Find_Cc_Email(person_id As Integer, ByRef Email_Type As String) As String
        On Error Resume Next
        ' The person's row is looked up by Person_id, and only the first match is used.
        Dim LRows As Object = LRow4("Person_id=" & person_id)

        ' Addresses are tried in the order personal, family, business, and the first non-empty one
        ' wins; a person with only a business address returns it with the type Business Email.
        If LRows.length > 0 Then
            Dim filter = Vrow(LRows(0)("Personal_email"))
            If Len(filter) > 0 Then
                Email_Type = "Personal Email"
                Find_Cc_Email = filter
                Exit Function
            End If
            filter = Vrow(LRows(0)("Family_email"))
            If Len(filter) > 0 Then
                Email_Type = "Family Email"
                Find_Cc_Email = filter
                Exit Function
            End If
            filter = Vrow(LRows(0)("Business_email"))
            If Len(filter) > 0 Then
                Email_Type = "Business Email"
                Find_Cc_Email = filter
                Exit Function
            End If
        End If


        ' When no row matches or all three addresses are empty, the result is an empty string and
        ' Email_Type is left as it was, so load_people skips the person.
        Find_Cc_Email = ""
    End Function
End Class
