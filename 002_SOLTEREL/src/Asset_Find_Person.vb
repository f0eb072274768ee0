''' <summary>
''' Lets the user pick who an asset is used by, either an existing "used by" entry or a person found
''' by browsing families, and hands the choice back through shared Pass variables rather than a
''' return value. Load fills the filter combo and the attached list. Selecting a filter runs
''' load_people, which lists family heads and, where one follows, pairs each with a partner.
''' Selecting a family fills Family_Members by surname_id. Picking from attached sets PassA and
''' clears PassB; picking a member sets pass1, PassA, PassB and PassC, with pass2 holding the
''' family's surname_id; Cancel also sets Pass3.
''' </summary>
Public Class Asset_Find_Person
    ''' <summary>
    ''' Set to -1 while the combo is filled so Group_Filter_SelectedIndexChanged ignores those
    ''' events; that handler compares it with True, which VB converts to -1, so 0 lets events
    ''' through.
    ''' </summary>
    Dim loading As Integer

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Registry_Family_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposed on every close, whether by Cancel, Connect or the window box; the answer lives
        ' in the shared Pass variables set by the selection handlers.
        Me.Dispose()
    End Sub

    Private Sub Registry_Family_Add_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            loading = -1

            Common_Combobox.ComboBuild(Group_Filter, "All Families", 0)
            Common_Combobox.ComboBuild(Group_Filter, "Active Families", 1)
            Common_Combobox.ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            Common_Combobox.ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            Common_Combobox.ComboBuild(Group_Filter, "Prospect Families", 4)
            Common_Combobox.ComboBuild(Group_Filter, "Archive Families", 5)
            ' "Everyone" exists only when the archive flag is on; load_people treats index 6 as a
            ' fixed filter only in that case.
            If Main_menu_decease_archive = True Then Common_Combobox.ComboBuild(Group_Filter, "Everyone", 6)

            Dim x As Integer
            suppress_security_message = True
            ' Family groups follow the fixed items, with family_group_id as item data; without the
            ' security level a single "Security Restriction" item with data 0 takes their place.
            ' The flag silences Secure_Test's message while it runs.
            If Secure_Test(60) = 0 Then
                OpenSV("Qry_family_group_list")
                For x = 0 To MaxRowSV
                    Common_Combobox.ComboBuild(Group_Filter, ViewSV("Group1", x), ViewSV("family_group_id", x))
                Next
            Else
                Common_Combobox.ComboBuild(Group_Filter, "Security Restriction", 0)
            End If
            suppress_security_message = False


            OpenSV("Qry_Asset_Used_By")
            For x = 0 To MaxRowSV
                ' Blank Used_By values are skipped; each entry gets data -1 because it is plain
                ' text, not a record id.
                If Len(Trim(ViewSV("Used_By", x))) > 0 Then
                    ListBuild(attached, ViewSV("Used_By", x), -1)
                End If
            Next

            loading = 0
            ' Setting index 1 (Active Families) after loading is cleared is what first fires
            ' Group_Filter_SelectedIndexChanged and fills Available_Members.
            Group_Filter.SelectedIndex = 1
            ' When earlier used-by entries exist, the first one is preselected as the default
            ' answer and any member selection made by the filter change is cleared.
            If attached.Items.Count > 0 Then
                attached.Focus()
                attached.SelectedIndex = 0
                PassA = ListDesc(attached, -1)
                PassB = ""
                Available_Members.SelectedIndex = -1
                btn_Connect.Enabled = True
            End If
        Catch ex As Exception
            err("Asset Adding Contact load", ex, "", 0)
        End Try
    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        Try
            If loading = True Then Exit Sub

            ' Choosing the restriction item warns and jumps back to index 0, which re-enters this
            ' handler and loads All Families.
            If Group_Filter.Items.Item(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", vbInformation, Pc)
                Group_Filter.SelectedIndex = 0
                Exit Sub
            End If

            btn_Connect.Enabled = False
            load_people()
            If Available_Members.Items.Count > 0 Then
                Available_Members.SelectedIndex = 0
                label_files.Text = "Family Files Total = " & Available_Members.Items.Count
            Else
                label_files.Text = "Family Files Total = 0"
            End If
        Catch ex As Exception
            err("Asset Adding Contact index change", ex, "", 0)
        End Try
    End Sub

    Private Sub load_people()
        Dim Sorted_SQL, temp2 As String
        Dim group As Long
        Dim sorted_step, selected, I3, test As Integer
        Try
            ' BUILD SORTED SQL
            Sorted_SQL = ""

            Available_Members.Items.Clear()

            ' Item index, not item data, decides whether this is a fixed filter: groups start at
            ' index 6, or 7 when Everyone is present, so a group whose id is 0 to 6 still takes
            ' the group branch.
            If Group_Filter.SelectedIndex < 6 Or (Main_menu_decease_archive = True And Group_Filter.SelectedIndex = 6) Then
                ' Cases 1 to 5 filter on [condition] codes 0, 1, 0 or 1, 2 and 3 in label order;
                ' with the archive flag on, every case except 6 also drops rows with Decease or
                ' Archive set.
                Select Case ComboItemD(Group_Filter, -1)
                    Case 0
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book_include_decease] " _
                                       & "where [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                        End If
                    Case 1
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 0 and [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 0;"
                        End If
                    Case 2
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 1 and [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 1;"
                        End If
                    Case 3
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE ([condition] = 1 or [condition] = 0) " _
                                       & "and [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE ([condition] = 1 or [condition] = 0);"
                        End If
                    Case 4
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 2 and [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 2;"
                        End If
                    Case 5
                        If Main_menu_decease_archive = True Then
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 3 and [Decease]=0 and [Archive]=0;"
                        Else
                            Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book] " _
                                       & "WHERE [condition] = 3;"
                        End If
                    Case 6
                        Sorted_SQL = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                End Select
            Else
                group = ComboItemD(Group_Filter, -1)
                ' Only Position1 1 and 2 rows of the group are read, the positions the pairing
                ' loop below handles.
                Sorted_SQL = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(group)) _
                           & " AND (Position1=1 or Position1=2);"
            End If

            ' BUILD FINAL DISPLAY
            temp2 = ""
            OpenSV(Sorted_SQL)
            Sorted_SQL = ""
            sorted_step = 0
            ' Each head is held in temp2 until the next row shows whether a partner follows.
            ' Example rows: Smith John head id 5, Smith Mary id 5, Jones Ann head id 7, Brown Bob
            ' id 9. These give "Smith John & Mary", then "Jones Ann" flushed when Brown arrives,
            ' then "Brown Bob" on its own.
            For I3 = 0 To MaxRowSV
                If sorted_step = 1 Then
                    ' this sets the names list if the is only one name in family
                    selected = -1
                    ' A head followed by another head or by a different surname_id is listed
                    ' alone; selected 0 then lets the current row be listed by the ElseIf below.
                    If ViewSV("position1", I3) = 1 Or test <> ViewSV("surname_id", I3) Then
                        ' if surname then there is no married partner
                        Available_Members.Items.Add(New Common_ListItem.ItemData(temp2, test))
                        selected = 0
                        sorted_step = 0
                    Else
                        ' this adds marriage partners
                        Available_Members.Items.Add(New Common_ListItem.ItemData(temp2 & " & " & ViewSVL("Name", I3), test))
                        sorted_step = 0
                    End If
                End If
                ' selected is -1 only just after a partner was merged into the head's line, so
                ' that partner is not listed a second time; any later member of the same family is
                ' listed singly.
                If ViewSV("position1", I3) = 1 Then
                    temp2 = ViewSV("Surname", I3) & Chr(160) & ViewSVL("Name", I3)
                    test = ViewSV("Surname_id", I3)
                    sorted_step = 1
                ElseIf selected = 0 Then
                    ' this prints single memebers with no marriage partner
                    Available_Members.Items.Add(New Common_ListItem.ItemData(ViewSV("Surname", I3) & Chr(160) & ViewSVL("Name", I3), ViewSV("Surname_id", I3)))
                End If
                selected = 0
            Next I3
            ' A head on the final row has no next row to flush it, so it is added here.
            If sorted_step = 1 Then
                ' right outpting the last name in a series of marriage partners
                Available_Members.Items.Add(New Common_ListItem.ItemData(temp2, test))
            End If

        Catch ex As Exception
            Dim temp1 As String = ""
            err("Asset Adding Contact Connect people", ex, temp1, 0)
        End Try
    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Available_Members.SelectedIndexChanged
        Dim tempa, I3 As Integer
        ' The item data is the family's surname_id, kept in pass2; PassB ends as the surname from
        ' the last member row.
        tempa = ListItemD(Available_Members, -1)
        ' Connect stays disabled until a member is picked in Family_Members.
        btn_Connect.Enabled = False
        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [surname_ID]=" _
                & Trim(Str(tempa)) & ";")
        Family_Members.Items.Clear()
        pass2 = tempa
        For I3 = 0 To MaxRowSV
            Family_Members.Items.Add(New Common_ListItem.ItemData(ViewSV("Name", I3), ViewSV("Person_id", I3)))
            PassB = ViewSV("Surname", I3)
        Next I3
    End Sub

    Private Sub Family_Members_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Family_Members.DoubleClick
        ' PerformClick raises Click only when the button can be selected, so a double-click does
        ' nothing while Connect is disabled.
        btn_Connect.PerformClick()
    End Sub

    Private Sub Family_Members_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Family_Members.SelectedIndexChanged
        If Family_Members.SelectedIndex > -1 Then
            btn_Connect.Enabled = True
            pass1 = ListItemD(Family_Members, -1)
            PassA = ListDesc(Family_Members, -1)
            PassB = ListDesc(Available_Members, -1)
            PassC = ListDesc(Family_Members, -1)
            Try
                ' Available_Members text is the surname, Chr(160), then the name, so cutting at
                ' the first Chr(160) leaves the surname: "Smith John & Mary" gives "Smith". With
                ' no Chr(160) the full text stays.
                For i As Integer = 1 To Len(PassB)
                    If Mid(PassB, i, 1) = Chr(160) Then
                        PassB = Left1(PassB, i - 1)
                        Exit For
                    End If
                Next
            Catch ex As Exception
            End Try
        Else
            btn_Connect.Enabled = False
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        ' Pass3 True marks a cancel; Connect leaves it untouched.
        Pass3 = True
        Close()
    End Sub

    Private Sub btn_Ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_Connect.Click
        Close()
    End Sub

    Private Sub Atttached_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles attached.SelectedIndexChanged
        If attached.SelectedIndex > -1 Then
            btn_Connect.Enabled = True
            PassA = ListDesc(attached, -1)
            PassB = ""
        Else
            btn_Connect.Enabled = False
        End If
    End Sub

    Private Sub atttached_GotFocus(sender As System.Object, e As System.EventArgs) Handles attached.GotFocus
        ' Focusing attached clears both people lists, and focusing either people list clears
        ' attached, so only one source of the answer is selected at a time.
        Available_Members.SelectedIndex = -1
        Family_Members.SelectedIndex = -1
    End Sub

    Private Sub Family_Members_GotFocus(sender As System.Object, e As System.EventArgs) Handles Family_Members.GotFocus
        attached.SelectedIndex = -1
    End Sub

    Private Sub Available_Members_GotFocus(sender As System.Object, e As System.EventArgs) Handles Available_Members.GotFocus
        attached.SelectedIndex = -1
    End Sub

    Private Sub attached_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles attached.MouseDoubleClick
        btn_Connect.PerformClick()
    End Sub
End Class
