''' <summary>
''' Edits the list of libraries, each with a maximum borrow amount, a list of asset types with
''' borrowing periods and a list of categories, and saves them to the database when the form closes.
''' Load_Library reads every library with its resources and categories into Library_Project.
''' Selecting an entry copies it into the editing controls, and Update_Library writes the editors
''' back into the same list position before another entry is shown or the list is saved. Integer
''' flags shared across handlers drive this: Library_Change marks unsaved edits to the loaded entry,
''' Change marks any unsaved change, updating_list silences SelectedIndexChanged while the list is
''' rebuilt in code, and Library_Memory_Postion remembers which entry the editors hold. On close,
''' Save_Library validates and saves unless the user cancelled, and a cloud stream file opened at
''' load is closed and removed if empty.
''' </summary>
Public Class Library_Setup
    ''' <summary>
    ''' Opened in append mode on load only when Cloud_Active is set, handed to every save helper,
    ''' and closed in FormClosing.
    ''' </summary>
    Private Cloud_Writer As IO.StreamWriter
    Private Stream_File As String

    ''' <summary>
    ''' The flags are Integers set from True and compared with True, so a set flag holds -1 and a
    ''' cleared one 0. Library_Memory_Postion starts at -1, meaning no entry is loaded in the
    ''' editors. Library_Listbox_choice is 0 for none, 1 for libraries, 2 for assets and 3 for
    ''' categories.
    ''' </summary>
    Private cancel As Integer, updating_list As Integer, Library_Change As Integer, Change As Integer, Library_Memory_Postion As Integer = -1, Library_Listbox_choice As Integer

    Private Sub Library_Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' In evaluation mode pending changes are dropped by zeroing Change, so the save below
            ' is skipped.
            If evaluation = True Then
                If Change = True Then
                    MsgBox("Unable to Save new information while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                End If
                Change = 0
            End If

            ' Within this class, cancel is set only by Button2, so that button closes without
            ' saving. Save_Library returns -1 when validation fails, which equals True here, so
            ' the close is cancelled and the form stays open for the entry to be fixed. It returns
            ' 0 after a save, and closing goes on.
            If Change = True And cancel = 0 Then
                If Save_Library() = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' The area is unlocked on every close while Network is set, whether or not a save
            ' happened.
            If Network = True Then
                unlock_area(8)
            End If

            If Cloud_Active = True Then
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()
                    ' An empty stream file means nothing was written this session, so it is
                    ' deleted; any error here is swallowed so closing still completes.
                    If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                        System.IO.File.Delete(Stream_File)
                    End If
                Catch ex As Exception
                End Try
            End If

            Me.Dispose()
        Catch ex As Exception
            Err("Library Save Setup", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 after a message when any library has a zero borrow amount or no asset types,
    ''' before anything is saved; otherwise saves everything and returns 0.
    ''' </summary>
    Public Function Save_Library() As Integer
        Dim Asset_Total As Integer, lib_id As Integer, SQL As String, Asset_List As New ListBox, Catagory_List As New ListBox
        ' Pending edits in the editors are committed to their list entry first, so the checks and
        ' the save see them.
        If Library_Memory_Postion > -1 And Library_Change = True Then
            Update_Library()
        End If

        For a = 0 To Library_Project.Items.Count - 1
            Library_Borrow_Total(Library_Project, Asset_Total, a)

            If Asset_Total = 0 Then
                MsgBox("You have entered a Library Name without adding the Maximum Assets a person can borrow, Please ensure all Library Name entries have a Maximum Assets a person can borrow added to them before attempting to save this setup area", MsgBoxStyle.Information, Pc)
                Return -1
            End If

            Library_Project_Load_List(Library_Project, Asset_List, a, 1)
            If Asset_List.Items.Count = 0 Then
                MsgBox("You have entered a Library Name without adding any Assets. Please ensure all Library Name entries have at least one Asset Type attached to it before attempting to save this setup area", MsgBoxStyle.Information, Pc)
                Return -1
            End If
        Next

        ' The library rows are saved before the query is reopened, so the rows read back include
        ' this save; each entry's library_id is then taken from those rows rather than from the
        ' list.
        Save_Library_Project(Library_Project, "tbl_library_name", "library_id", "library_name", "Position1", 51, "borrow_amount", Cloud_Writer)

        OpenSV("Qry_Library_name_load")
        ' Row a of the query is paired with list entry a, so the query's order and row count must
        ' match Library_Project. With three entries, row 0 supplies the id under which entry 0's
        ' assets and categories are saved, row 1 does the same for entry 1, and so on.
        For a = 0 To MaxRowSV

            ' Both lists are cleared on each row so one library's items are not carried into the
            ' next.
            Asset_List.Items.Clear()
            Catagory_List.Items.Clear()
            lib_id = ViewSV("library_id", a)

            Library_Project_Load_List(Library_Project, Asset_List, a, 1)
            Library_Project_Load_List(Library_Project, Catagory_List, a, 2)

            SQL = "SELECT * FROM [tbl_library_resource] WHERE [library_id]=" & lib_id & ";"
            Save_Library_Asset(Asset_List, SQL, lib_id, Cloud_Writer)

            SQL = "SELECT * FROM [tbl_library_catagory] WHERE [library_id]=" & lib_id & ";"
            Save_Library_Category(Catagory_List, SQL, lib_id, Cloud_Writer)
        Next

        Return 0
    End Function

    Private Sub Library_Setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it,
    ''' once the controls exist.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Append is set to True, so anything already in the stream file is kept and new lines
            ' follow it.
            If Cloud_Active = True Then
                Stream_File = Cloud_File_Library_Setup()
                Cloud_Writer = New IO.StreamWriter(Stream_File, True)
            End If
            LoadHelp(Me)
            Load_Library()
            ' cancel is cleared after loading, so only a later click on Button2 skips the save on
            ' close.
            cancel = 0
        Catch ex As Exception
            Err("Library Load Setup", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' For each library row, two queries filtered by its library_id build a fresh asset ListBox
    ''' (name, id and borrowing period) and a category ListBox. One Library_Setup_ItemData is then
    ''' added per library in query order, the order Save_Library later pairs against.
    ''' </summary>
    Public Sub Load_Library()
        OpenSV("qry_library_name_load")
        For a = 0 To MaxRowSV
            Dim Asset_list As New ListBox, Catagory_List As New ListBox, lib_id As Integer, library_name As String, Borrow_Total As Integer
            Asset_list.Items.Clear()
            Catagory_List.Items.Clear()
            lib_id = ViewSV("library_id", a)
            library_name = ViewSV("library_name", a)
            Borrow_Total = ViewSV("borrow_amount", a)

            OpenSV2("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & lib_id & ";")
            For d = 0 To MaxRowSV2
                ListBuild2(Asset_list, ViewSV2("resource", d), ViewSV2("resource_id", d), ViewSV2("borrowing_period", d), -7)
            Next

            OpenSV2("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & lib_id & ";")
            For d = 0 To MaxRowSV2
                ListBuild(Catagory_List, ViewSV2("catagory", d), ViewSV2("catagory_id", d))
            Next

            Library_Project.Items.Add(New Library_Setup_ItemData(library_name, lib_id, Asset_list, Catagory_List, Borrow_Total))
        Next
    End Sub

    Private Sub Library_In_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Library_In.KeyDown
        ' updating_list suppresses Library_Project_SelectedIndexChanged while the list is rebuilt,
        ' so the half-built list triggers no commit or reload.
        updating_list = True
        Add_Edit_Library_Project(Library_Project, Library_In, e)
        updating_list = 0
    End Sub

    Private Sub Library_In_TextChanged(sender As Object, e As EventArgs) Handles Library_In.TextChanged
        Cap_Toggle(Library_In)
        Add_Button_active(Library_In, Library_p_add)
    End Sub

    ''' <summary>
    ''' On Enter with non-blank text, adds a new library with id 0 when none is selected, or
    ''' replaces the selected one in place, keeping its id and borrow total source. Other keys do
    ''' nothing here.
    ''' </summary>
    Public Sub Add_Edit_Library_Project(list_box As ListBox, text_box As TextBox, e As System.Windows.Forms.KeyEventArgs)
        Dim pos As Integer, lib_id As Integer, Asset_Total As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                Library_Change = True
                e.SuppressKeyPress = True
                If Len(Trim$(text_box.Text)) > 0 Then
                    Change = True
                    If list_box.SelectedIndex = -1 Then
                        ' The shared asset and category editors are cleared so a new library
                        ' starts with no assets or categories.
                        Assets.Items.Clear()
                        Category.Items.Clear()
                        list_box.Items.Add(New Library_Setup_ItemData(Trim(text_box.Text), 0, Assets, Category, Val(Borrow.Text)))
                        text_box.Text = ""
                        Borrow.Text = ""
                    Else
                        pos = list_box.SelectedIndex
                        Library_project_Load_id(list_box, lib_id, list_box.SelectedIndex)
                        Library_Borrow_Total(list_box, Asset_Total, list_box.SelectedIndex)
                        ' Remove, append, select the appended item, insert it at pos, then drop
                        ' the tail. With entries A,B,C and pos 1 this gives A,C, then A,C,B', then
                        ' A,B',C,B', then A,B',C.
                        list_box.Items.RemoveAt(list_box.SelectedIndex)

                        list_box.Items.Add(New Library_Setup_ItemData(Trim(text_box.Text), lib_id, Assets, Category, Val(Borrow.Text)))

                        list_box.SelectedIndex = list_box.Items.Count - 1
                        list_box.Items.Insert(pos, list_box.SelectedItem)
                        list_box.Items.RemoveAt(list_box.Items.Count - 1)
                        list_box.SelectedIndex = pos
                        ' The selection is cleared, the editors are emptied and
                        ' Library_Memory_Postion is reset to -1, so no entry counts as loaded
                        ' afterwards.
                        list_box.SelectedIndex = -1
                        text_box.Text = ""
                        Assets.Items.Clear()
                        Category.Items.Clear()
                        Library_Panel.Enabled = False
                        Asset_in.Text = ""
                        Category_in.Text = ""
                        Library_Memory_Postion = -1
                        Borrow.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            Err("Library Setup Add new project", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Makes FormClosing skip the save.
        cancel = True
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Library_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' updating_list stops the selection changes made by the move from committing or reloading
        ' the editors mid-move.
        updating_list = True
        If Move_Up(Find_Listbox_Active()) = True Then
            Change = True
            update_users_position()
        End If
        updating_list = 0
    End Sub

    ''' <summary>
    ''' After a move, points Library_Memory_Postion at the entry's new index, so a later
    ''' Update_Library writes the editors back to the moved entry rather than its old slot.
    ''' </summary>
    Public Sub update_users_position()
        If Library_Project.SelectedIndex > -1 Then
            Library_Memory_Postion = Library_Project.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Choosing the asset or category list sets Library_Change, since moving or removing an item
    ''' there edits the loaded library. Nothing is returned while no list is chosen.
    ''' </summary>
    Public Function Find_Listbox_Active() As ListBox
        Select Case Library_Listbox_choice
            Case 1
                Return Library_Project
            Case 2
                Library_Change = True
                Return Assets
            Case 3
                Library_Change = True
                Return Category
        End Select
        Return Nothing
    End Function

    Private Sub Library_Project_Click(sender As Object, e As EventArgs) Handles Library_Project.Click
        Library_Listbox_choice = 1
        Enable_Library_group()
    End Sub

    Private Sub Library_Project_GotFocus(sender As Object, e As EventArgs) Handles Library_Project.GotFocus
        Library_Listbox_choice = 1
        Enable_Library_group()
    End Sub

    ''' <summary>
    ''' Clears the asset and category selections and text, and enables the detail panel only while a
    ''' library is selected.
    ''' </summary>
    Public Sub Enable_Library_group()
        Assets.SelectedIndex = -1
        Category.SelectedIndex = -1
        Asset_in.Text = ""
        Category_in.Text = ""
        If Library_Project.SelectedIndex > -1 Then
            Library_Panel.Enabled = True
        Else
            Library_Panel.Enabled = False
        End If
    End Sub

    Private Sub Library_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Library_Project.SelectedIndexChanged
        Dim selecteditem As Integer, lib_id As Integer, borrow_total As Integer
        Try
            If updating_list = True Then Exit Sub
            ' Before another entry is shown, edits to the one loaded earlier are written back at
            ' Library_Memory_Postion.
            If Library_Memory_Postion > -1 And Library_Change = True Then
                Update_Library()
            End If
            selecteditem = Library_Project.SelectedIndex

            ' The editors are refilled only when the selection moves to a different entry;
            ' reselecting the loaded entry keeps its unsaved edits.
            If Not (Library_Memory_Postion = selecteditem) And selecteditem > -1 Then
                Assets.Items.Clear()
                Category.Items.Clear()
                Asset_in.Text = ""
                Category_in.Text = ""

                Library_project_Load_id(Library_Project, lib_id, selecteditem)
                Library_id.Text = lib_id
                Library_Borrow_Total(Library_Project, borrow_total, selecteditem)

                ' A zero borrow total shows as an empty box rather than 0.
                If borrow_total > 0 Then
                    Borrow.Text = borrow_total
                Else
                    Borrow.Text = ""
                End If

                Library_Project_Load_List(Library_Project, Assets, selecteditem, 1)
                Library_Project_Load_List(Library_Project, Category, selecteditem, 2)
                ' Cleared after the editors are filled, because setting Borrow.Text raises
                ' Borrow_TextChanged, which sets Library_Change.
                Library_Change = 0
            End If

            If Library_Project.SelectedIndex > -1 Then
                Library_In.Text = Library_Project.SelectedItem.ToString
            End If
            ' Records which entry the editors now hold, or -1 when nothing is selected.
            Library_Memory_Postion = Library_Project.SelectedIndex
        Catch ex As Exception
            Err("Library Setup Select index change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the entry at Library_Memory_Postion, or at the current selection when that is -1,
    ''' with one built from the editors. It uses the same append, insert and remove sequence as
    ''' Add_Edit_Library_Project, then restores the previous selection.
    ''' </summary>
    Public Sub Update_Library()
        Dim LastSelecteditem As Integer, old_list As Integer, lib_id As Integer, Name As String

        Try
            updating_list = True
            LastSelecteditem = Library_Project.SelectedIndex

            If Library_Memory_Postion > -1 Then
                old_list = Library_Memory_Postion
            Else
                old_list = Library_Project.SelectedIndex
            End If
            lib_id = Val(Library_id.Text)
            Name = Trim$(Library_In.Text)

            Library_Project.Items.RemoveAt(old_list)
            Library_Project.Items.Add(New Library_Setup_ItemData(Name, lib_id, Assets, Category, Val(Borrow.Text)))
            Library_Project.SelectedIndex = Library_Project.Items.Count - 1
            Library_Project.Items.Insert(old_list, Library_Project.SelectedItem)
            Library_Project.Items.RemoveAt(Library_Project.Items.Count - 1)
            Library_Project.SelectedIndex = LastSelecteditem

            ' Cleared because the list entry now matches the editors.
            Library_Change = False
            updating_list = 0
        Catch ex As Exception
            Err("Library Setup - Update Library", ex, "", 0)
        End Try
    End Sub

    Private Sub Assets_Click(sender As Object, e As EventArgs) Handles Assets.Click
        Library_Listbox_choice = 2
    End Sub

    ''' <summary>
    ''' Focusing the asset list clears the category selection and text, so Delete and the move
    ''' buttons act on one sub-list only.
    ''' </summary>
    Private Sub Assets_GotFocus(sender As Object, e As EventArgs) Handles Assets.GotFocus
        Category_in.Text = ""
        Library_Listbox_choice = 2
        Category.SelectedIndex = -1
    End Sub

    Private Sub Assets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Assets.SelectedIndexChanged
        If Assets.SelectedIndex > -1 Then
            Asset_in.Text = Assets.SelectedItem.ToString
            ' The value in column 2 of the selected asset fills the period box; zero or less
            ' leaves the box empty.
            Dim Borrow As Integer = ListItemD2(Assets, 2, Assets.SelectedIndex)
            If Borrow > 0 Then
                period.Text = Borrow
            Else
                period.Text = ""
            End If
        End If
    End Sub

    Private Sub Category_Click(sender As Object, e As EventArgs) Handles Category.Click
        Library_Listbox_choice = 3
    End Sub

    ''' <summary>
    ''' Focusing the category list clears the asset selection, name and period, mirroring
    ''' Assets_GotFocus.
    ''' </summary>
    Private Sub Category_GotFocus(sender As Object, e As EventArgs) Handles Category.GotFocus
        Asset_in.Text = ""
        period.Text = ""
        Library_Listbox_choice = 3
        Assets.SelectedIndex = -1
    End Sub

    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged
        If Category.SelectedIndex > -1 Then
            Category_in.Text = Category.SelectedItem.ToString
        End If
    End Sub

    Private Sub Asset_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Asset_in.KeyDown
        ' Enter only moves focus to the period box, so an asset is added or edited from
        ' period_KeyDown once a period is given.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            period.Focus()
            Library_Change = True
        End If
    End Sub

    Private Sub Asset_in_TextChanged(sender As Object, e As EventArgs) Handles Asset_in.TextChanged
        Cap_Toggle(Asset_in)
    End Sub

    Private Sub Category_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Category_in.KeyDown
        ' Library_Change is set so the category edit is later written into the library entry;
        ' every key is still passed to AddEditListboxItem.
        If e.KeyCode = Keys.Enter Then
            Library_Change = True
        End If
        AddEditListboxItem(Category, Category_in, Change, e)
    End Sub

    Private Sub Category_in_TextChanged(sender As Object, e As EventArgs) Handles Category_in.TextChanged
        Cap_Toggle(Category_in)
        Add_Button_active(Category_in, Attendance_A_add)
    End Sub

    ''' <summary>
    ''' Focuses the name box and sends Enter, so the click takes the same path as pressing Enter in
    ''' Library_In.
    ''' </summary>
    Private Sub Library_p_add_Click(sender As Object, e As EventArgs) Handles Library_p_add.Click
        Library_In.Focus()
        SendKeys.Send(vbCr)
    End Sub

    ''' <summary>
    ''' Goes through period_KeyDown, so the period check applies to the button as well.
    ''' </summary>
    Private Sub Assets_M_add_Click(sender As Object, e As EventArgs) Handles Assets_M_add.Click
        period.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Attendance_A_add_Click(sender As Object, e As EventArgs) Handles Attendance_A_add.Click
        Category_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        If Library_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim msg As String = ""
        ' When the asset or category list is chosen but has nothing selected, the choice falls
        ' back to 1 and the selected library itself is removed; msg stays empty in that case.
        If Library_Listbox_choice = 2 Then
            If Assets.SelectedIndex = -1 Then Library_Listbox_choice = 1
        End If

        If Library_Listbox_choice = 3 Then
            If Category.SelectedIndex = -1 Then Library_Listbox_choice = 1
        End If

        If Library_Listbox_choice = 2 Then
            Library_Change = True
            If Assets.SelectedIndex > -1 Then
                msg = "Please confirm that you wish to remove the Asset item " & Assets.SelectedItem.ToString
            End If
        End If

        If Library_Listbox_choice = 3 Then
            Library_Change = True
            If Category.SelectedIndex > -1 Then
                msg = "Please confirm that you wish to remove the Category item " & Category.SelectedItem.ToString
            End If
        End If

        If Remove_Item(Find_Listbox_Active, Find_TextBox_Active, msg) = True Then
            Change = True
        End If

        ' With no library left selected after a removal, the choice is reset and the detail lists
        ' cleared, so they no longer show the removed library's items.
        If Library_Listbox_choice = 1 Then
            If Find_Listbox_Active.SelectedIndex = -1 Then
                Library_Listbox_choice = 0
                Assets.Items.Clear()
                Category.Items.Clear()
                Library_Panel.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the editor box that matches Library_Listbox_choice, or Nothing when it is 0.
    ''' </summary>
    Public Function Find_TextBox_Active() As TextBox
        Select Case Library_Listbox_choice
            Case 1
                Return Library_In
            Case 2
                Return Asset_in
            Case 3
                Return Category_in
        End Select
        Return Nothing
    End Function

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Library_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        updating_list = True
        If Move_Down(Find_Listbox_Active) = True Then
            Change = True
            update_users_position()
        End If
        updating_list = 0
    End Sub

    Private Sub Borrow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Borrow.KeyPress
        Numbers_Only(e, 0)
    End Sub
    ''' <summary>
    ''' Any change to the borrow box, including the one made when an entry is loaded, sets both
    ''' flags.
    ''' </summary>
    Private Sub Borrow_TextChanged(sender As Object, e As EventArgs) Handles Borrow.TextChanged
        Library_Change = True
        Change = True
    End Sub
    Private Sub period_KeyDown(sender As Object, e As KeyEventArgs) Handles period.KeyDown
        ' On Enter, a period below 1 stops the add or edit before Assets_AddEditListboxItem runs;
        ' an empty box gives 0 through Val. Other keys go straight to it.
        If e.KeyCode = Keys.Enter Then
            If Val(period.Text) < 1 Then
                MsgBox("Please enter the Borrowing Period before attempting to either Add or Edit an Asset")
                Exit Sub
            Else
                Library_Change = True
            End If
        End If
        Assets_AddEditListboxItem(Assets, Asset_in, period, Change, e)

    End Sub

    Private Sub period_KeyPress(sender As Object, e As KeyPressEventArgs) Handles period.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub period_TextChanged(sender As Object, e As EventArgs) Handles period.TextChanged
        ' The asset add button's state follows the asset name box, not the period box.
        Add_Button_active(Asset_in, Assets_M_add)
    End Sub
End Class
