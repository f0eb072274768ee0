''' <summary>
''' Lets the user edit which medical groups a person belongs to, with free-text notes on each, and
''' writes the result back when the form closes. On load, one list box is filled with every group
''' from a query and a second with the person's current groups, ids and notes. Add, delete, move and
''' note edits change only the second list and raise a shared unsaved-changes flag. On closing, that
''' flag decides whether the person's rows are rewritten in list order and, when the cloud is
''' active, sent on as one delimited command.
''' </summary>
Public Class Medical_View
    'Create variables to be used within this form
    Private repositioning_medical_list As Integer
    ''' <summary>
    ''' Unsaved-changes flag: -1 (the VB value of True) once the list or a note is edited, 0 after
    ''' the form is shown; closing and saving act only on -1.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' Set to -1 while the notes box is filled from the selected item, so that programmatic text
    ''' change is not counted as a user edit.
    ''' </summary>
    Private loading_medical_test As Integer
    ''' <summary>
    ''' Copied from the shared pass1 at load, because the members button later overwrites pass1 and
    ''' the save must still use this person's id.
    ''' </summary>
    Private Person_id As Integer

    Private Sub Medical_View_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any route, including the Close button, saves here first, and only when there
        ' are unsaved edits.
        If change = -1 Then
            Save_personal_information_Medical()
        End If
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' One scaling call comes before the designer creates the controls and one after; this
        ' order is kept around InitializeComponent.
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Medical_View_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Medical_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'open extra_information table
        Dim openstring As String

        Try
            'create caption
            Me.Text = PassF & " Medical Information"
            LoadHelp(Me)
            ' pass1 must hold the person's id before this form loads; it is read only here.
            Person_id = pass1

            'This loads all medical members not on the current members list to the available members list
            OpenSV("Qry_medical_list")
            ' With no rows MaxRowSV is -1, so this guard skips the loop; the second loop below
            ' needs no guard because For 0 To -1 runs zero times.
            If MaxRowSV > -1 Then
                Dim i As Integer
                For i = 0 To MaxRowSV
                    Available_Medical.Items.Add(New ItemData(ViewSV("Medical", i), ViewSV("Medical_id", i)))
                Next
            End If

            'This loads all medical members currently in the members list
            OpenSV("SELECT * FROM [qry_medical_load] WHERE [person_id]=" & Person_id & ";")
            For i As Integer = 0 To MaxRowSV
                ' Each entry keeps the group name for display, its Medical_id and its notes, which
                ' later calls read back by positions 1 and 2.
                ListBuild10(Medical_list, ViewSV("Medical", i), ViewSV("Medical_id", i), ViewSV("Medical_Notes", i))
            Next i

        Catch ex As Exception
            openstring = ""
            Error_Control.err("Medical View load", ex, openstring, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Can also be called from outside, but it writes nothing unless change is -1.
    ''' </summary>
    Public Sub Save_personal_information_Medical()
        'Save current data into table
        Dim rcdID As Integer
        Dim i As Integer
        Dim cmd As String
        Try
            If change = -1 Then
                ' The stored rows are rebuilt rather than updated: all of this person's rows are
                ' deleted, then one row is added per list entry.
                OpenSE("SELECT * FROM [tbl_medical] WHERE [person_id]=" & Person_id & ";")
                DeleteAllRowsSE()
                Dim position As Integer = 1
                For i = 0 To Medical_list.Items.Count - 1
                    AddRowSE()
                    rcdID = ListItemD10(Medical_list, 1, i)
                    ' Position follows list order from 1 upward, so a list of three groups is
                    ' stored as 1, 2 and 3, keeping the user's up/down ordering.
                    RowDataSE("M_position", position)
                    RowDataSE("medical_id", rcdID)
                    RowDataSE("person_id", Person_id)
                    RowDataSE("Medical_Notes", ListItemD10(Medical_list, 2, i))
                    UpdateRowSE()
                    position += 1
                Next i
                SaveSE()
                If Cloud_Active = -1 Then
                    Try
                        cmd = "43" 'INSERT A NEW PEOPLE_MEDICAL, PEOPLE_GROUP OR PEOPLE_PERMISSION RECORD
                        ' The command is the code followed by ☺-separated fields: the person id,
                        ' then a group id and prepared notes for each entry; for person 7 with
                        ' group 3 it starts "43☺7☺3☺".
                        cmd &= "☺" & Person_id
                        Try
                            For i = 0 To Medical_list.Items.Count - 1
                                cmd &= "☺" & ListItemD10(Medical_list, 1, i)
                                cmd &= "☺" & Prepare_Comments_For_Cloud(ListItemD10(Medical_list, 2, i))
                            Next
                        Catch
                            Cloud_Error_Message()
                        End Try
                        Create_Cloud_People_Record(cmd)
                    Catch
                        Cloud_Error_Message()
                    End Try
                End If
            End If

        Catch ex As Exception
            Dim openstring As String = ""
            ' Failures in the local save are passed to Error_Control, while the cloud step has its
            ' own catches that show Cloud_Error_Message instead.
            Error_Control.err("Save Medical View", ex, openstring, 0)
        End Try
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_medical_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_medical_add.Click
        Dim rcdID As Integer
        Dim i As Integer

        If Available_Medical.SelectedIndex = -1 Then
            MsgBox("Please choose a medical group to add first", vbInformation, Pc)
            Exit Sub
        End If
        ' Groups are compared by id, not by name, so the same id already in the person's list is
        ' refused.
        rcdID = ListItemD(Available_Medical, Available_Medical.SelectedIndex)
        'Look for duplication medical numbers
        For i = 0 To Medical_list.Items.Count - 1
            If rcdID = ListItemD10(Medical_list, 1, i) Then
                MsgBox("This medical group has already been added", vbInformation, Pc)
                Exit Sub
            End If
        Next
        ' Refresh_Groups is a shared flag raised on every add or delete that passes its guards.
        Refresh_Groups = -1
        ' A newly added group starts with empty notes.
        ListBuild10(Medical_list, ListDesc(Available_Medical, -1), ListItemD(Available_Medical, -1), "")
        change = -1
    End Sub
    Private Sub Btn_medical_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_medical_delete.Click

        ' Even when the removal below is cancelled or nothing is selected, the notes box is still
        ' cleared and disabled after this point.
        If Medical_list.Items.Count = 0 Then Exit Sub
        Refresh_Groups = -1
        'delete the medical number
        Editor_delete_list_item(Medical_list, "Medical Group", 5)
        medical_label.Enabled = False
        Medical_Notes.Text = ""
        Medical_Notes.Enabled = False
        Medical_Notes.BackColor = Drawing.Color.LightGray
        ' The buttons are turned off only once the list has become empty.
        Turn_medical_off()
    End Sub
    Public Sub Editor_delete_list_item(ByVal To_list As ListBox, ByVal desc As String, ByVal Type_change As Integer)
        'Delete selected data
        'This deletes items from the medical and religious listboxes
        If To_list.SelectedIndex = -1 Then
            MsgBox("Please select which " & desc & " you would like to remove first", vbInformation, Pc)
            Exit Sub
        End If
        ' Removal and the change flag happen only when the user answers Yes; No leaves the list
        ' untouched.
        If MsgBox("Please confirm that you wish to remove the '" & To_list.SelectedItem.ToString & "' " & desc, vbExclamation + vbYesNo, Pc) = vbNo Then
            Exit Sub
        End If
        To_list.Items.RemoveAt(To_list.SelectedIndex)
        change = -1
    End Sub
    Public Sub Turn_medical_off()
        'disable up, down, add and remove buttons
        If Medical_list.Items.Count > 0 Then Exit Sub
        Btn_medical_add.Enabled = False
        Btn_medical_up.Enabled = False
        Btn_medical_down.Enabled = False
        Btn_medical_delete.Enabled = False
    End Sub
    Private Sub Btn_medical_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_medical_up.Click
        'Move data up in list
        Editor_up_position(Medical_list, 5)

    End Sub
    Public Sub Editor_up_position(ByVal To_List As ListBox, ByVal Type_change As Integer)
        'Move data up
        If Move_Up(To_List) = True Then
            change = -1
        End If
    End Sub
    Private Sub Btn_medical_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_medical_down.Click
        Editor_Down_Position(Medical_list, 5)
    End Sub
    Public Sub Editor_Down_Position(ByVal To_List As ListBox, ByVal Type_change As Integer)
        'Move data down
        If Move_Down(To_List) = True Then
            change = -1
        End If
    End Sub
    Private Sub btn_medical_members_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_medical_members.Click
        'Select medical group to view their members
        If Available_Medical.SelectedIndex = -1 And Medical_list.SelectedIndex = -1 Then
            MsgBox("Please select which medical group that you wish to view the members", vbInformation, Pc)
            Exit Sub
        End If
        ' If both lists had a selection, the available list wins; the GotFocus handlers normally
        ' clear the other list's selection, so only one is set.
        If Available_Medical.SelectedIndex > -1 Then
            pass1 = ListItemD(Available_Medical, -1)
            PassA = ListDesc(Available_Medical, -1)
            ' pass1, PassA and pass2 are shared values that must be set before Editor_Members is
            ' shown.
            pass2 = 4
            Editor_Members.ShowDialog()
        ElseIf Medical_list.SelectedIndex > -1 Then
            pass1 = ListItemD10(Medical_list, 1, -1)
            PassA = ListDesc(Medical_list, -1)
            pass2 = 4
            Editor_Members.ShowDialog()
        End If

    End Sub
    Private Sub Medical_list_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical_list.DoubleClick
        ' A double-click goes through the same path as the Delete button, including the Yes/No
        ' confirmation.
        Btn_medical_delete_Click(sender, Dummy)
    End Sub
    Private Sub Medical_list_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical_list.GotFocus
        ' Focusing this list clears the other list's selection and enables the reorder, delete and
        ' notes controls only when there is something to act on.
        Available_Medical.SelectedIndex = -1
        Btn_medical_add.Enabled = False
        btn_medical_members.Enabled = False
        If Medical_list.Items.Count > 0 Then
            Btn_medical_up.Enabled = True
            Btn_medical_down.Enabled = True
            Btn_medical_delete.Enabled = True
            Medical_Notes.Enabled = True
            medical_label.Enabled = True
            btn_medical_members.Enabled = True
        Else
            Btn_medical_up.Enabled = False
            Btn_medical_down.Enabled = False
            Btn_medical_delete.Enabled = False
            Medical_Notes.Enabled = False
            medical_label.Enabled = False
            btn_medical_members.Enabled = False
        End If
    End Sub
    Private Sub Medical_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical_list.SelectedIndexChanged
        'enable data entry of extra comments
        If repositioning_medical_list = -1 Then Exit Sub
        If Medical_list.SelectedIndex = -1 Then Exit Sub
        loading_medical_test = -1
        Medical_Notes.Enabled = True
        Medical_Notes.BackColor = System.Drawing.Color.White
        medical_label.Enabled = True
        ' The notes for the selected entry are loaded while loading_medical_test is -1, so
        ' TextChanged does not raise the change flag.
        Medical_Notes.Text = ListItemD10(Medical_list, 2, -1)

        loading_medical_test = 0
    End Sub
    Private Sub Medical_Notes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical_Notes.TextChanged
        If loading_medical_test = -1 Then Exit Sub
        change = -1
    End Sub
    Private Sub Medical_Notes_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Medical_Notes.Validating
        'Save the content of the comments as the user exits the box
        Dim dt As String
        ' Leaving the box writes its trimmed text into the selected entry; with no selection in
        ' the list, ReplaceMedicalItemData does nothing.
        dt = Trim(Medical_Notes.Text)
        repositioning_medical_list = -1
        ReplaceMedicalItemData(Medical_list, dt)
        repositioning_medical_list = 0
    End Sub
    Public Sub ReplaceMedicalItemData(ByVal list_box As ListBox, ByVal dt As String)
        Dim indx As Integer
        Dim SaveDesc As String
        Dim saveval1 As Integer
        Dim savedt As String

        ' The entry is replaced in place: for [A,B,C] with B selected, B is removed, B' is added
        ' at the end, copied to index 1 giving [A,B',C,B'], the last item is dropped and index 1
        ' is selected again.
        indx = list_box.SelectedIndex
        If indx > -1 Then
            SaveDesc = list_box.Items.Item(indx).ToString
            ' Only the description and Value1, the group id, are carried over; the notes come from
            ' dt.
            saveval1 = DirectCast(list_box.Items.Item(indx), ItemData10).Value1
            savedt = dt
            list_box.Items.RemoveAt(indx)
            list_box.Items.Add(New ItemData10(SaveDesc, saveval1, savedt))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(indx, list_box.SelectedItem)
            ' This removes the trailing copy at the end, not the one just placed at indx.
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            list_box.SelectedIndex = indx
        End If
    End Sub
    Private Sub Available_Medical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Medical.DoubleClick
        Btn_medical_add_Click(sender, Dummy)
    End Sub
    Private Sub Available_Medical_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Medical.GotFocus
        ' Focusing the available list clears the person-list selection and greys out the notes, so
        ' Add and Members act on the available list.
        Medical_list.SelectedIndex = -1
        Btn_medical_add.Enabled = True
        btn_medical_members.Enabled = True
        Btn_medical_up.Enabled = False
        Btn_medical_down.Enabled = False
        Btn_medical_delete.Enabled = False
        Medical_Notes.Enabled = False
        Medical_Notes.BackColor = Drawing.Color.LightGray
        Medical_Notes.Text = ""
        medical_label.Enabled = False
        Exit Sub

    End Sub
    Private Sub Available_Medical_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Medical.SelectedIndexChanged

    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Medical_View_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The flag is cleared once the form is displayed, so only edits made from here on cause a
        ' save on close.
        change = False
    End Sub
End Class
