' Edits one existing library asset whose id arrives in the shared pass1 value, loading its record,
' categories and copy linkage into the controls and writing them back on Update. The Load handler
' fills the lookup lists once and then calls load_Asset, whose loading_asset flag keeps the copy
' handler quiet while the fields are set. Every edit handler re-enables btn_Update, which serves
' as the unsaved-changes flag that the Close button checks. Choosing Copy opens
' Library_Asset_Add_Copy through the shared pass values to pick a primary asset, and btn_Add_Click
' later saves that link, the asset row, its categories and an optional cloud record.
Imports System.ComponentModel

Public Class Library_Asset_Edit
    Dim loaded As Integer
    Dim Auto_fill_memory As Integer
    Dim primary_id As Integer
    Dim asset_id As Integer
    Dim loading_asset As Integer
    ''' <summary>
    ''' Id of the primary this asset is linked to, read from tbl_library_duplicate on load or set by
    ''' the copy dialog; it is sent to the dialog as pass4 so it can show the current primary.
    ''' </summary>
    Dim copy_primary_id As Integer
    Dim update_copy As Integer
    ''' <summary>
    ''' Set to -1 when the asset was stored as a copy on load, so saving it as a primary knows to
    ''' delete the old duplicate link.
    ''' </summary>
    Dim originally_a_Copy As Integer
    ''' <summary>
    ''' Guard that stops the copy handler from reacting when it sets Asset_copy back to Primary
    ''' itself after the copy dialog is cancelled.
    ''' </summary>
    Dim resetting As Integer
    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click

        ' btn_Update is disabled at the end of load_Asset and re-enabled by every change handler,
        ' so being enabled here means the user has unsaved edits.
        If btn_Update.Enabled = True Then
            If MsgBox("You have changed some asset details without updating them." & Carriage_R_D & "Update now?", vbQuestion + vbYesNo, PC) = vbYes Then
                ' btn_Add_Click closes the form itself after a successful save; if validation
                ' fails it returns without closing, and the form stays open.
                btn_Add_Click(sender, Dummy)
                Exit Sub
            End If
        End If

        ' Zero tells the caller that no reload was requested, matching the YES/NO that
        ' btn_Add_Click leaves in pass1.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Library_Asset_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Library_Asset_Add_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        'Scale Mode - Auto Setup Activate
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        'Scale Mode - Auto Setup Deactivate / Reset
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Library_Asset_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' pass1 must hold the asset id before the form loads, because every query below filters on
        ' asset_id.
        asset_id = pass1
        ' loaded is set in the Shown handler, so on a later Load only the asset data is refreshed
        ' and the lists are not appended a second time.
        If loaded = -1 Then
            load_Asset()
            Exit Sub
        End If

        LoadHelp(Me)

        Change_To_Arial_10_Font(Asset_Category)


        ComboBuild(Asset_copy, "Primary", 1)
        ComboBuild(Asset_copy, "Copy", 2)
        ' Index 0 is Primary and 1 is Copy, and that index is saved as the edition value.
        Asset_copy.SelectedIndex = 0


        ComboBuild(Asset_Status, "On Shelf", 1)
        ComboBuild(Asset_Status, "On Loan", 2)
        ComboBuild(Asset_Status, "On Hold", 3)
        ComboBuild(Asset_Status, "In Repair", 4)
        ComboBuild(Asset_Status, "Lost", 5)
        ComboBuild(Asset_Status, "Archived", 6)
        ' The status codes 1 to 6 map to indices 0 to 5, so load_Asset selects status minus one;
        ' for example status 3, On Hold, becomes index 2.
        Asset_Status.SelectedIndex = 0

        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        For R = 0 To MaxRowSV
            comboBuild10(Asset_type, ViewSV("resource", R), ViewSV("resource_id", R), ViewSV("borrowing_period", R))
        Next

        OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
        For R = 0 To MaxRowSV
            ListBuild(Asset_Category, ViewSV("catagory", R), ViewSV("catagory_id", R))
        Next

        load_Asset()

    End Sub
    ''' <summary>
    ''' Copies the asset row and its category rows into the controls, then marks the form as
    ''' unchanged.
    ''' </summary>
    Sub load_Asset()

        ' While this is -1, the edits below fire change handlers but the copy handler does
        ' nothing; it is reset to 0 at the end.
        loading_asset = -1
        OpenSV("SELECT * FROM [qry_library_asset_load] Where asset_id = " & asset_id & ";")
        ' Category links go into the second result set so they do not overwrite the asset row held
        ' in the first.
        OpenSV2("SELECT * FROM [qry_library_asset_catagory_find] Where asset_id = " & asset_id & ";")
        If MaxRowSV > -1 Then

            Dim resource As Integer
            ' row is never assigned before these reads, so they always take the first row of the
            ' asset query.
            Dim row As Integer
            Asset_Status.SelectedIndex = ViewSV("status", row) - 1
            Asset_Title.Text = ViewSV("title", row)
            Assett_ISBN.Text = ViewSV("ISBN", row)
            Asset_author.Text = ViewSV("Author", row)
            Asset_Date.Value = ViewSV("Date1", row)
            Asset_Comment.Text = ViewSV("Comment", row)
            Assett_Loan.Text = ViewSV("Loan_days", row)
            BarCode.Checked = ViewSV("Bar_Code_Print", row)

            ' Edition 0 means primary; any other value is treated as a copy, and its primary is
            ' looked up in the duplicate table.
            If ViewSV("edition", row) = 0 Then
                Asset_copy.SelectedIndex = 0
                btn_Copy.Enabled = False
            Else
                Asset_copy.SelectedIndex = 1
                originally_a_Copy = -1
                btn_Copy.Enabled = True

                OpenSV3("SELECT * FROM [tbl_library_duplicate] WHERE [duplicate_asset_id]=" & asset_id & ";")
                If MaxRowSV3 > -1 Then
                    copy_primary_id = ViewSV3("asset_id", 0)
                End If
            End If

            resource = ViewSV("resource_id", row)
            ' The stored resource id is matched against each type entry; if none matches, the type
            ' selection is left as it was.
            For I = 0 To Asset_type.Items.Count - 1
                If resource = ComboItemD10(Asset_type, 1, I) Then
                    Asset_type.SelectedIndex = I
                    Exit For
                End If
            Next

            ' All checks are cleared first so that categories from an earlier load do not stay
            ' ticked.
            For I = 0 To Asset_Category.Items.Count - 1
                Asset_Category.SetItemChecked(I, False)
            Next


            ' Each linked category id from the second query ticks the first list entry with that
            ' id; the resource variable is reused here to hold the category id.
            For row = 0 To MaxRowSV2
                resource = ViewSV2("catagory_id", row)

                For I = 0 To Asset_Category.Items.Count - 1
                    If resource = ListItemD(Asset_Category, I) Then
                        Asset_Category.SetItemChecked(I, True)
                        Exit For
                    End If
                Next
            Next

        End If

        loading_asset = 0
        ' Disabled after the fields are filled, so the change events raised while loading are not
        ' counted as user edits.
        btn_Update.Enabled = False


    End Sub

    Private Sub Assett_Loan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Assett_Loan.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub Assett_Loan_TextChanged(sender As Object, e As EventArgs) Handles Assett_Loan.TextChanged
        btn_Update.Enabled = True

    End Sub

    ''' <summary>
    ''' Validates the form, rewrites the asset row and its category links, optionally sends a cloud
    ''' record, updates the duplicate link, and then closes the form.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Update.Click

        Dim answer As Integer
        Try

            'start validating all fields that have been filled in
            If Len(Trim(Asset_Title.Text)) = 0 Then
                MsgBox("Please add a Title description before attempting to add this asset", vbInformation, PC)
                Exit Sub
            End If

            If Asset_type.SelectedIndex = -1 Then

                answer = MsgBox("Please choose a Asset Type for this library asset before attempting to add this asset", vbInformation, PC)
                Exit Sub
            End If

            If Len(Trim(Assett_Loan.Text)) = 0 Then
                answer = MsgBox("Please enter a loan period for this asset before attempting to add this asset", vbInformation, PC)
                Exit Sub
            End If

            Dim catagory As Integer
            Dim cloud_data_category As String
            Dim cloud_data_current As String
            Dim bar_code As Integer


            ' If no row has this asset_id, nothing is written, but the reload question and the
            ' close below still run.
            OpenSE("SELECT * FROM [Tbl_Library_asset] where asset_id = " & asset_id & ";")

            If MaxRowSE > -1 Then

                EditSE("title", 0, Trim(Asset_Title.Text))
                EditSE("author", 0, Trim(Asset_author.Text))
                EditSE("comment", 0, Trim(Asset_Comment.Text))
                EditSE("ISBN", 0, Trim(Assett_ISBN.Text))
                EditSE("resource_id", 0, ComboItemD10(Asset_type, 1, Asset_type.SelectedIndex))
                EditSE("status", 0, ComboItemD(Asset_Status, -1))
                EditSE("loan_days", 0, Trim(Assett_Loan.Text))

                If BarCode.Checked = True Then
                    EditSE("Bar_code_print", 0, 1)
                Else
                    EditSE("Bar_code_print", 0, 0)
                End If

                ' Saves the combo index directly, so 0 stores a primary and 1 a copy.
                EditSE("edition", 0, Asset_copy.SelectedIndex)
                If Asset_copy.SelectedIndex = 0 Then
                    ' The asset was a copy on load but is now saved as a primary, so its row in
                    ' tbl_library_duplicate is removed.
                    If originally_a_Copy = -1 Then
                        'delete the linkage of asset to duplicate as it no longer belongs to a duplicate
                        OpenSE2("SELECT * FROM [tbl_library_duplicate] WHERE [duplicate_asset_id]=" & asset_id & ";")
                        DeleteAllRowsSE2()
                        SaveSE2()
                    End If
                End If

                EditSE("date1", 0, Date_Short_Time(Asset_Date.Value))
                SaveSE()

                OpenSE("SELECT * FROM [tbl_library_asset_catagory] where asset_id = " & asset_id & ";")

                ' Categories are replaced rather than merged: every existing link is deleted, then
                ' one row is added for each checked item.
                DeleteAllRowsSE()

                cloud_data_category = ""
                For I = 0 To Asset_Category.Items.Count - 1

                    If Asset_Category.GetItemChecked(I) = True Then
                        AddRowSE()
                        RowDataSE("asset_id", asset_id)

                        catagory = ListItemD(Asset_Category, I)
                        RowDataSE("catagory_id", catagory)
                        UpdateRowSE()


                        'prepare data for cloud update of checked list of catagories
                        If Cloud_Active = YES Then
                            If Len(cloud_data_category) = 0 Then
                                cloud_data_category = catagory
                            Else
                                ' Category ids are joined with #; for example, checked ids 4 and 9
                                ' give "4#9".
                                cloud_data_category = cloud_data_category & "#" & catagory
                            End If
                        End If

                    End If

                Next

                SaveSE()

                If Cloud_Active = YES Then

                    ' The cloud record is a leading "2" followed by fields separated by ☺ in a
                    ' fixed order, so adding or reordering fields changes what each position means
                    ' to whoever reads it; Asset_copy.SelectedIndex is sent twice, at two separate
                    ' positions.
                    cloud_data_current = "2"
                    cloud_data_current = cloud_data_current & "☺" & asset_id
                    cloud_data_current = cloud_data_current & "☺" & Trim(Asset_Title.Text)
                    cloud_data_current = cloud_data_current & "☺" & Trim(Assett_ISBN.Text)
                    cloud_data_current = cloud_data_current & "☺" & Trim(Asset_author.Text)
                    cloud_data_current = cloud_data_current & "☺" & Trim(Asset_Comment.Text)
                    cloud_data_current = cloud_data_current & "☺" & ComboItemD10(Asset_type, 1, Asset_type.SelectedIndex)
                    cloud_data_current = cloud_data_current & "☺" & ComboItemD(Asset_Status, -1)
                    cloud_data_current = cloud_data_current & "☺" & Trim(Assett_Loan.Text)

                    If BarCode.Checked = True Then
                        bar_code = YES
                    Else
                        bar_code = NO
                    End If

                    cloud_data_current = cloud_data_current & "☺" & bar_code
                    cloud_data_current = cloud_data_current & "☺" & Asset_copy.SelectedIndex
                    cloud_data_current = cloud_data_current & "☺" & Convert_Date_For_Cloud(Asset_Date.Value)
                    cloud_data_current = cloud_data_current & "☺" & library_id


                    'catagories
                    cloud_data_current = cloud_data_current & "☺" & cloud_data_category


                    'if a duplicate add the duplicate data
                    cloud_data_current = cloud_data_current & "☺" & update_copy

                    cloud_data_current = cloud_data_current & "☺" & primary_id

                    cloud_data_current = cloud_data_current & "☺" & Asset_copy.SelectedIndex

                    If originally_a_Copy = -1 Then
                        cloud_data_current = cloud_data_current & "☺" & YES
                    Else
                        cloud_data_current = cloud_data_current & "☺" & NO
                    End If


                    Create_Cloud_Library(cloud_data_current)

                End If

                'update the linkage of a duplicate 
                If update_copy = -1 Then

                    ' Any earlier duplicate link for this asset is deleted before the new one is
                    ' written, so the asset keeps at most one primary.
                    OpenSE("SELECT * FROM [tbl_library_duplicate] WHERE duplicate_asset_id =" & asset_id & ";")
                    DeleteAllRowsSE()
                    SaveSE()

                    ' primary_id is reset to NO each time the copy handler runs, so a link is only
                    ' saved once a primary has been chosen.
                    If primary_id > 0 Then
                        Save_Library_Duplicate(primary_id, asset_id)
                    End If

                End If


            End If
            answer = MsgBox("Would you like to reload the Assets back into Pastoral Care so that the updated assets added can be loaded in", vbQuestion + vbYesNo, PC)
            If answer = vbYes Then
                ' pass1 carries this answer back to the code that opened the form, once the form
                ' has closed.
                pass1 = YES
            Else
                pass1 = NO
            End If
            Me.Close()

        Catch ex As Exception
            Dim code As String = ""
            err("Library Save Asset", ex, code, 0)
        End Try
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Library_Asset_Add_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' From here on Load treats the form as already built, so a later Load only calls
        ' load_Asset.
        loaded = -1
    End Sub

    'for a copy edition change the primary id from the add screen
    Private Sub Asset_copy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_copy.SelectedIndexChanged
        ' Skipped while load_Asset is filling fields or while this handler resets the combo
        ' itself, so neither case opens the copy dialog.
        If loading_asset <> YES Then
            If resetting = YES Then
                Exit Sub
            End If
            Try
                Dim title As String
                Dim author As String
                Dim copy_comment As String
                Dim ISBN As String
                Dim resource As Integer
                Dim loan_days As Integer

                title = ""
                author = ""
                copy_comment = ""
                ISBN = ""
                ' primary_id stays NO unless a primary is picked below, and it is sent to the
                ' cloud as is.
                primary_id = NO

                ' Switching to Copy runs the dialog flow; switching back to Primary only updates
                ' the buttons.
                If Asset_copy.SelectedIndex = 1 Then
                    'See if this findings a primary second level duplicate
                    OpenSV("SELECT * FROM [tbl_library_duplicate] where asset_id=" & asset_id & ";")
                    ' An asset that already has copies linked to it cannot itself become a copy,
                    ' so the combo is set back to Primary with the loading guard raised so that
                    ' this handler does not run again.
                    If MaxRowSV > -1 Then
                        MsgBox("Unable to make this asset a copy as currently this is a primary asset that has other assets attached to it as copies", vbInformation, PC)
                        loading_asset = YES
                        Asset_copy.SelectedIndex = 0
                        loading_asset = NO
                        Exit Sub
                    End If

                    btn_Copy.Enabled = True

                    ' make form visible
                    pass1 = NO
                    pass2 = NO
                    pass3 = NO

                    ' Shared values passed to the dialog: pass2 is the remembered auto-fill
                    ' choice, pass4 the current primary, pass5 this asset, and pass6 is cleared so
                    ' a cancel can be detected.
                    pass2 = Auto_fill_memory
                    pass4 = copy_primary_id
                    pass5 = asset_id
                    pass6 = NO

                    Library_Asset_Add_Copy.ShowDialog()

                    ' receive recall

                    If pass6 = YES Then
                        pass6 = NO
                        resetting = YES
                        Asset_copy.SelectedIndex = 0
                        resetting = NO
                        Exit Sub
                    End If

                    ' The same primary was picked again, so no change is recorded; primary_id is
                    ' only restored if an earlier pick in this session had already set
                    ' update_copy.
                    If pass3 = copy_primary_id Then
                        If update_copy = YES Then
                            primary_id = copy_primary_id
                        End If
                        Exit Sub
                    End If

                    btn_Update.Enabled = True

                    primary_id = pass3
                    copy_primary_id = pass3
                    update_copy = YES
                    'Fill in place holder 
                    Auto_fill_memory = pass2

                    If pass2 = YES Then
                        ' With auto-fill on, the local variables passed here are copied into the
                        ' title, author, comment, ISBN, type and loan fields; the category list is
                        ' passed as well.
                        Save_Library_Copy_Information(primary_id, title, author, resource, copy_comment, loan_days, ISBN, Asset_Category)

                        Assett_ISBN.Text = ISBN
                        Asset_Title.Text = title
                        Asset_author.Text = author
                        Asset_Comment.Text = copy_comment


                        For I = 0 To Asset_type.Items.Count - 1
                            If ComboItemD10(Asset_type, 1, I) = resource Then
                                Asset_type.SelectedIndex = I
                                Exit For
                            End If
                        Next

                        Assett_Loan.Text = loan_days

                    End If

                Else

                    ' As a primary the asset has no primary to pick, so the pick button is
                    ' disabled and the change is marked as unsaved.
                    btn_Copy.Enabled = False
                    btn_Update.Enabled = True

                End If

            Catch ex As Exception
                Dim code As String = ""
                err("Library Copy Edition", ex, code, 0)
            End Try
        End If
    End Sub


    Private Sub Asset_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Status.SelectedIndexChanged
        btn_Update.Enabled = True

    End Sub

    Private Sub Asset_Date_ValueChanged(sender As Object, e As EventArgs) Handles Asset_Date.ValueChanged
        btn_Update.Enabled = True

    End Sub

    Private Sub Assett_ISBN_TextChanged(sender As Object, e As EventArgs) Handles Assett_ISBN.TextChanged
        btn_Update.Enabled = True

        Try
            ' The review search is only offered once the trimmed ISBN is longer than 9 characters;
            ' for example, a 10-character ISBN enables it and a 9-character one does not.
            If Len(Trim(Assett_ISBN.Text)) > 9 Then
                btn_Review.Enabled = True
            Else
                btn_Review.Enabled = False
            End If
        Catch ex As Exception
            btn_Review.Enabled = False
        End Try

    End Sub

    Private Sub Asset_Title_TextChanged(sender As Object, e As EventArgs) Handles Asset_Title.TextChanged
        btn_Update.Enabled = True

    End Sub

    Private Sub Asset_author_TextChanged(sender As Object, e As EventArgs) Handles Asset_author.TextChanged
        btn_Update.Enabled = True

    End Sub

    Private Sub Asset_Comment_TextChanged(sender As Object, e As EventArgs) Handles Asset_Comment.TextChanged
        btn_Update.Enabled = True

    End Sub

    Private Sub Asset_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_type.SelectedIndexChanged
        btn_Update.Enabled = True

    End Sub
    ''' <summary>
    ''' ItemCheck fires before the check state changes, but a pending change is enough to mark the
    ''' form as edited.
    ''' </summary>
    Private Sub Asset_Category_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Asset_Category.ItemCheck
        btn_Update.Enabled = True
    End Sub
    Private Sub Asset_Category_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Asset_Category.SelectedIndexChanged

    End Sub
    Private Sub BarCode_CheckedChanged(sender As Object, e As EventArgs) Handles BarCode.CheckedChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub btn_Copy_Click(sender As Object, e As EventArgs) Handles btn_Copy.Click
        ' Runs the copy handler again so that an asset already set as a copy can pick a different
        ' primary without toggling the combo.
        Asset_copy_SelectedIndexChanged(sender, Dummy)
    End Sub

    Private Sub btn_Review_Click(sender As Object, e As EventArgs) Handles btn_Review.Click
        Try
            ' Searches on the trimmed ISBN; any exception from the search is ignored and the form
            ' stays as it is.
            Run_Library_Search(Trim(Assett_ISBN.Text))
        Catch ex As Exception

        End Try
    End Sub
End Class
