''' <summary>
''' Edits a list of departments, each carrying its own list of classes and a password, and saves
''' them when the form closes. Load reads each department row and its class rows into
''' Sign_Setup_ItemData items in Department. Selecting a department copies its classes into Class_G
''' for editing, and Update_Department writes the edited name, password and classes back into that
''' item at its remembered position. Shared flags tie the handlers together: Change marks unsaved
''' work, Class_Change marks edits to the shown department, and updating_list silences the selection
''' handler while lists are rebuilt. On closing, save_Data validates and writes everything unless
''' the form was cancelled, and a failed check keeps the form open.
''' </summary>
Public Class Class_Room_Manager_Setup
    ''' <summary>
    ''' Set while code rearranges Department, so that Department_SelectedIndexChanged returns at
    ''' once instead of reacting to the selection changes this causes. Like the other flags, it is
    ''' an Integer holding True (-1) or False (0).
    ''' </summary>
    Dim updating_list As Integer
    ''' <summary>
    ''' Index of the department whose classes are currently in Class_G; -1 means none, so nothing is
    ''' written back.
    ''' </summary>
    Dim Sign_In_Out_Memory_Position As Integer = -1
    ''' <summary>
    ''' Any unsaved edit; closing only calls save_Data when this is set.
    ''' </summary>
    Dim Change As Integer
    ''' <summary>
    ''' The shown department's name, password or class list was edited and must be copied back into
    ''' its list item before another department is displayed or the data is saved.
    ''' </summary>
    Dim Class_Change As Integer
    ''' <summary>
    ''' 0 = nothing chosen, 1 = Department, 2 = Class_G; picks the list and text box that the move
    ''' and delete buttons act on.
    ''' </summary>
    Dim Current_Listbox_choice As Integer
    ''' <summary>
    ''' Set only by Button2, so that closing skips saving.
    ''' </summary>
    Dim cancel As Integer
    Dim loaded As Integer

    Private Sub Sign_in_Out_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim FL As integer
        Try
            ' In evaluation mode, edits are announced as unsavable and then discarded by clearing
            ' Change, so the save branch below is skipped.
            If evaluation = true Then
                If Change = true Then
                    MsgBox("Unable to Save new information while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & PC, MsgBoxStyle.Information, pc)
                End If
                Change = False
            End If

            ' When save_Data reports a failed check through FL, the close is cancelled so the user
            ' can correct the data.
            If cancel = False Then
                If Change = True Then
                    save_Data(FL)

                    If FL = true Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
            If Network = true Then
                unlock_area(11)
                If Connection_test = FALSE Then Wifi_Notice.ShowDialog()
            End If
            Dispose()
        Catch ex As Exception
            err("Class Management Setup", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' First flushes pending edits of the shown department, then validates: a password is required
    ''' once any department exists, and every department needs at least one class. Any failure sets
    ''' fl True and returns before anything is written.
    ''' </summary>
    Public Sub save_Data(ByRef fl As Integer)
        fl = False
        If Sign_In_Out_Memory_Position > -1 Then
            If Class_Change = True Then
                Update_Department()
            End If
        End If

        If Department.Items.Count > 0 Then
            If Len(Trim(Admin_password.Text)) = 0 Then
                MsgBox("Please enter a 'Password to View P.I.N' before continuing", MsgBoxStyle.Information, Pc)
                fl = True
                Exit Sub
            End If
        End If

        Dim ID As Integer
        Dim SQL As String
        Dim List_Box_tmp As ListBox

        Dim List_Box_temp As New ListBox
        ' For example, with "Maths" holding two classes and "Art" holding none, the loop stops at
        ' Art, names it in the message and sets fl, so no data is saved.
        For i = 0 To Department.Items.Count - 1
            Department_Load_List(Department, List_Box_temp, i)
            If List_Box_temp.Items.Count = 0 Then
                MsgBox("The Department '" & Department.Items.Item(i).ToString & "' is yet to have any Classes attached to it." & Carriage_R_D & _
                       "Please add some Classes before exiting this area.", MsgBoxStyle.Information, PC)
                fl = True
                Exit Sub
            End If
        Next

        List_Box_tmp = New ListBox
        Save_Department_Project(Department, "tbl_sign_Department", "Department_id", "Department", "Position1", 86, "Admin_password", Trim(Admin_password.Text))

        OpenSV("Qry_Sign_Department_load")
        For I = 0 To Maxrowsv
            List_Box_tmp.Items.Clear()
            ID = ViewSV("Department_id", I)

            Department_Load_List(Department, List_Box_tmp, I)
            SQL = "SELECT * FROM [tbl_Sign_Class] WHERE [Department_id]=" & ID & ";"
            Save_Class_Setup(List_Box_tmp, SQL, ID)

        Next
    End Sub


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

   Private Sub Department_In_KeyDown(sender As Object, e As KeyEventArgs) Handles Department_In.KeyDown
        ' Add_Edit_Department removes and re-inserts items, and this flag keeps those selection
        ' changes from triggering the selection handler.
        updating_list = True
        Add_Edit_Department(Department, Department_In, e, Admin_password)
        updating_list = false
    End Sub

    Private Sub Department_In_TextChanged(sender As Object, e As EventArgs) Handles Department_In.TextChanged
        Cap_Toggle(Department_In)
        Add_Button_active(Department_In, Department_p_add)

     End Sub

    ''' <summary>
    ''' On Enter with non-blank text, a new department is appended when nothing is selected, with id
    ''' 0 and an empty password. Otherwise the selected item is rebuilt in place, keeping its id.
    ''' </summary>
    Sub Add_Edit_Department(ByVal list_Box As ListBox, ByVal text_Box As TextBox, ByVal e As KeyEventArgs, ByVal Admin_password As TextBox)
        Dim ListBoxCount As Integer, current_position As Integer, tmp As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                class_Change = True
                ' Stops the Enter key from being processed any further by the text box.
                e.SuppressKeyPress = True

                If Len(Trim(text_Box.Text)) > 0 Then
                    If listBoxCount > -1 Then Change = True

                    If list_Box.SelectedIndex = -1 Then
                        class_G.items.clear()
                        list_Box.Items.Add(New Sign_Setup_ItemData(Trim(text_Box.Text), 0, class_G, ""))
                        text_Box.text = ""
                    Else
                        ' The replacement is added at the end, selected, inserted back at its old
                        ' index, and the trailing copy is removed. For example, editing B in A,B,C
                        ' gives A,C, then A,C,B', then A,B',C,B', and finally A,B',C.
                        current_position = list_Box.SelectedIndex
                        Department_Load_id(list_Box, Tmp, List_Box.SelectedIndex)
                        list_Box.Items.RemoveAt(list_Box.SelectedIndex)
                        list_Box.Items.Add(New Sign_Setup_ItemData(Trim(text_Box.Text), Tmp, class_G, Trim(Admin_password.Text)))
                        list_Box.SelectedIndex = list_Box.Items.Count - 1
                        list_Box.Items.Insert(current_position, list_Box.SelectedItem)
                        list_Box.Items.RemoveAt(list_Box.Items.Count - 1)
                        list_Box.SelectedIndex = current_position
                        list_Box.SelectedIndex = -1
                        text_Box.text() = ""
                        class_G.items.clear()
                        class_in.text = ""
                        ' After a rename, the edited department is no longer linked to Class_G,
                        ' and the class panels stay disabled until another department is selected.
                        Sign_In_out_Memory_Position = -1
                        class_Panel.enabled = false
                        pass_panel.enabled = false
                    End If
                End If
            End If
        Catch ex As Exception
            Err("Setup - Add/Edit Weekly Project", ex, "", 0)
        End Try
    End Sub
    Private Sub Department_p_add_Click_1(sender As Object, e As EventArgs) Handles Department_p_add.Click
        ' Clicking the add button reuses the Enter-key path in Add_Edit_Department.
        Department_in.Focus()
        SendKeys.Send(vbCr)
    End Sub
    Private Sub Department_Click(sender As Object, e As EventArgs) Handles Department.Click
        Current_Listbox_choice = 1
        Enable_Class_group()
    End Sub

    Private Sub Department_GotFocus(sender As Object, e As EventArgs) Handles Department.GotFocus
        Current_Listbox_choice = 1
        Enable_Class_group()
    End Sub

    ''' <summary>
    ''' Clears the class selection and entry text; the class and password panels are enabled only
    ''' while a department is selected.
    ''' </summary>
    Public Sub Enable_Class_group()
        Class_G.SelectedIndex = -1
        class_in.text = ""
        If department.selectedindex > -1 Then
            class_Panel.enabled = true
            pass_panel.enabled = true
        Else
            class_Panel.enabled = false
            pass_panel.enabled = false
        End If
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        Dim new_position As Integer, id As Integer
        Try
            ' Update_Department sets SelectedIndex itself, and this check stops that change from
            ' re-entering the handler.
            If updating_list = True Then Exit Sub

            ' Edits still pending for the previously shown department are saved into its item
            ' before the selection moves on.
            If Sign_In_Out_Memory_Position > -1 Then
                If Class_Change = True Then Update_Department()
            End If

            new_position = Department.SelectedIndex

            ' Class_G is reloaded only when a different, real department is chosen, so
            ' re-selecting the same one keeps unsaved class edits.
            If Not Sign_In_Out_Memory_Position = new_position And
                            new_position > -1 Then
                Class_G.Items.Clear()
                Class_in.Text = ""
                Department_Load_id(Department, id, new_position)
                Department_id.Text = id
                Department_Load_List(Department, Class_G, new_position)
                Class_Change = False
            End If

            If Department.SelectedIndex > -1 Then Department_In.Text = Department.SelectedItem.ToString
            ' Remembers which item Class_G now belongs to, for the next write-back.
            Sign_In_Out_Memory_Position = Department.SelectedIndex

            If Class_Panel.Enabled = False Then Enable_Class_group()
        Catch ex As Exception
            Err("Department Setup Select index change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the department item from Department_In, Department_id, Admin_password and Class_G.
    ''' It uses the same add, insert and remove-last sequence as Add_Edit_Department to keep the
    ''' item's index, then restores the current selection.
    ''' </summary>
    Sub Update_Department()
        Dim current_listbox_position As Integer, old_list_position As Integer
        Dim ID As Integer,  Department_new As String, Admin_password_new As String
        Try
            updating_list = True

            current_listbox_position = Department.SelectedIndex


            ' When called from the selection handler, the selection has already moved, so the
            ' remembered position, not SelectedIndex, identifies the item to overwrite.
            If Sign_In_Out_Memory_Position > -1 Then
                old_list_position = Sign_In_Out_Memory_Position
            Else
                old_list_position = Department.SelectedIndex
            End If

            ' Val returns 0 for blank or non-numeric text, the same id that new departments get.
            ID = Val(Department_id.Text)
            Department_new = Trim(Department_In.Text)
            Admin_password_new = Trim(Admin_password.Text)
            Department.Items.RemoveAt(old_list_position)
            Department.Items.Add(New Sign_Setup_ItemData(Department_new, ID, Class_G, Admin_password_new))
            Department.SelectedIndex = Department.Items.Count - 1

            Department.Items.Insert(old_list_position, Department.SelectedItem)
            Department.Items.RemoveAt(Department.Items.Count - 1)

            Department.SelectedIndex = current_listbox_position

            Class_Change = False
            updating_list = False
        Catch ex As Exception
            err("Sign in out Setup - Update Department", ex, "", 0)
        End Try
    End Sub

    Private Sub Class_G_KeyDown(sender As Object, e As KeyEventArgs) Handles Class_in.KeyDown
        ' Enter marks the department's class list as edited, so the change is copied back into its
        ' item later.
        If e.KeyCode = Keys.Enter Then Class_Change = True
       AddEditListboxItem(Class_G, class_in, change, e)
    End Sub

    Private Sub Class_in_TextChanged_1(sender As Object, e As EventArgs) Handles Class_in.TextChanged
        Cap_Toggle(Class_in)
        Add_Button_active(Class_in, Class_M_add)
    End Sub

    Private Sub class_M_add_Click_1(sender As Object, e As EventArgs) Handles Class_M_add.Click
        class_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Class_G_Click(sender As Object, e As EventArgs) Handles Class_G.Click
        Current_Listbox_choice = 2
    End Sub

    Private Sub Class_G_GotFocus(sender As Object, e As EventArgs) Handles Class_G.GotFocus
        Current_Listbox_choice = 2
    End Sub

    Private Sub Class_G_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles Class_G.SelectedIndexChanged
        ' Copies the selected class into the entry box so it can be edited.
        If Class_G.SelectedIndex > -1 Then class_in.text = Class_G.SelectedItem.ToString
    End Sub

    Private Sub Sign_in_Out_Setup_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles MyBase.GiveFeedback

    End Sub

    ''' <summary>
    ''' For each department row, builds a fresh ListBox of its classes and wraps it with the id and
    ''' password in an item. Admin_password ends up showing the last row's password.
    ''' </summary>
    Private Sub Sign_in_Out_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ID As Integer, Departments As String, SQL As String
        Dim password_value As String
        Try
            LoadHelp(Me)

            OpenSV("Qry_Sign_Department_Load")
            For i = 0 To Maxrowsv
                Dim List_Box As New ListBox
                List_Box.Items.Clear()

                ID = ViewSV("Department_id", i)
                Departments = ViewSV("Department", i)
                password_value = ViewSV("Admin_password", i)
                Admin_password.text = password_value

                SQL = "SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & ID & ";"
                OpenSV2(SQL)
                For b = 0 To Maxrowsv2
                    ListBuild(List_Box, ViewSV2("Class_G", b), ViewSV2("Class_id", b))
                Next
                Department.Items.Add(New Sign_Setup_ItemData(Departments, ID, List_Box, password_value))
            Next
            ' Setting Admin_password raises its TextChanged event, which sets Change; clearing it
            ' here stops a save on close when nothing was edited.
            Change = False
        Catch ex As Exception
            Err("Sign in out Setup Load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Current_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Move_Up reorders the list, and updating_list keeps that from triggering the selection
        ' handler.
        updating_list = True
        If Move_Up(Find_Listbox_Active) = True Then
            Change = True
            ' Re-syncs the remembered index to where the selected department now sits, so later
            ' write-backs hit the moved item.
            update_users_position()
        End If
        updating_list = False
    End Sub
    Sub update_users_position()
        If Department.SelectedIndex > -1 Then Sign_In_Out_Memory_Position = Department.SelectedIndex
    End Sub
    ''' <summary>
    ''' Returns Nothing when no list is chosen, which is why the callers check for 0 first. Choosing
    ''' the class list also marks Class_Change, so a move or delete there is written back.
    ''' </summary>
    Public Function Find_Listbox_Active() As ListBox
        Select Case Current_Listbox_choice
            Case 1
                Find_Listbox_Active = Department
            Case 2
                Class_Change = True
                Find_Listbox_Active = Class_G
        End Select
    End Function

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Current_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        updating_list = True
        If Move_Down(Find_Listbox_Active) = True Then
            Change = True
            update_users_position()
        End If
        updating_list = False
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim message As String
        Try
            ' A result above zero from Class_Secure_Test(82) ends the delete before anything is
            ' removed.
            If Class_Secure_Test(82) > 0 Then Exit Sub

            message = ""

            If Current_Listbox_choice = 0 Then
                MsgBox("Please select which item that you wish to remove first", MsgBoxStyle.Information, Pc)
                exit Sub
            End If

            ' When the class list is chosen but no class is selected, the delete falls back to
            ' removing the selected department.
            If Current_Listbox_choice = 2 Then
                If Class_G.Selectedindex = -1 Then
                    Current_Listbox_choice =1
                End If
            End If
            If Current_Listbox_choice = 2 Then
                Class_Change = True
                If Class_G.Selectedindex > - 1 Then message = "Please confirm that you wish to remove the Class  " & Class_G.SelectedItem.ToString

            End If

            If Current_Listbox_choice = 1 Then updating_list = True
            If Remove_Item(Find_Listbox_Active, Find_TextBox_Active, message) = True Then
                Change = True
                ' A removed department must not be written back, so the link to Class_G and its
                ' pending-edit flag are cleared.
                If Current_Listbox_choice = 1 Then
                    Sign_In_Out_Memory_Position = -1
                    Class_Change = False
                End If
            End If
            If Current_Listbox_choice = 1 Then
                updating_list = False
                ' Re-runs the selection handler for whichever department is now selected, so
                ' Class_G shows its classes.
                If Department.SelectedIndex > -1 Then Department_SelectedIndexChanged(Department, EventArgs.Empty)
            End If
            ' When no department remains selected, the choice is reset and the class area is
            ' cleared and disabled.
            If Current_Listbox_choice = 1 Then
                If Find_Listbox_Active.SelectedIndex = -1 Then
                    Current_Listbox_choice = 0
                    Class_G.items.clear
                    class_Panel.enabled = false
                    pass_panel.enabled = false
                End If
            End If
        Catch ex As Exception
            Err("Sign in/out Setup Delete", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same choice as Find_Listbox_Active, giving the entry box that belongs to the
    ''' chosen list.
    ''' </summary>
    Public Function Find_TextBox_Active() As TextBox
        Select Case Current_Listbox_choice
            Case 1
                Find_TextBox_Active = Department_In
            Case 2
                Find_TextBox_Active = class_in
        End Select
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Close without saving: the closing handler skips save_Data when cancel is set.
        cancel = true
        Close()
    End Sub

    Private Sub Admin_password_TextChanged(sender As Object, e As EventArgs) Handles Admin_password.TextChanged
        ' The password belongs to the shown department, so it must be copied into its item and
        ' saved.
        class_Change = true
        Change = true
    End Sub

    Private Sub Sign_in_Out_Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        department_In.Focus()
        ' The guard opens the Class_Room_Entry_Info dialog at most once, and only when no
        ' departments were loaded.
        If loaded = False Then
            loaded = True
            If Department.Items.Count = 0 Then Class_Room_Entry_Info.ShowDialog()
        End If

   End Sub
End Class
