' A form for editing one existing asset record. The caller sets pass1 to the asset id and pass2 to
' the row index in the owner's A_Assets grid (Record). Load fills the three lookup combos, and
' Shown then copies the grid row and the Qry_Asset_load values into the controls. Any edit enables
' btn_Update, which writes tbl_Asset and tbl_Asset_compliance, can send a ☺-joined record to the
' cloud, commits a pending image, and rewrites the same grid row. Image edits are staged in
' Asset_Image_Temp.jpg under local_setting_path and are copied to Portrait_Path only when the
' update runs.
Imports System.ComponentModel
Imports System.IO
Imports SOLTEREL.Asset_Cloud_Portrait
Imports SOLTEREL.Cloud_Asset
Imports SOLTEREL.Common_Code_Lookup_Table
Imports SOLTEREL.DB_Family_Edit_Single
Imports SOLTEREL.DB_Family_View_Single
Imports SOLTEREL.Cloud_Common

Public Class Asset_Edit
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1. The two radio handlers do nothing while it is 0, so Load
    ''' can check R_Webcam without rewriting the marker file.
    ''' </summary>
    Private loaded As Integer

    ''' <summary>
    ''' Copied from pass1 in Load. Btn_test uses it to leave this asset out of the duplicate-tag
    ''' search whenever it is above 0.
    ''' </summary>
    Private current_id As Integer
    ''' <summary>
    ''' Starts at 0 and becomes True (-1) once the image is edited, captured or removed.
    ''' Preview_image_Click uses it to choose the temp file over the saved file, and
    ''' btn_Update_Click commits the image only when it is set.
    ''' </summary>
    Private Image_Change As Integer
    ''' <summary>
    ''' Index into the owner's Record grid. Shown reads this row and btn_Update_Click writes back to
    ''' it, so it must stay valid while the form is open.
    ''' </summary>
    Private Row_position As Integer
    Private added_item As Integer
    ''' <summary>
    ''' Key for both table queries and for the saved image name, Portrait_Path &amp;
    ''' "Asset_&lt;id&gt;.jpg".
    ''' </summary>
    Private asset_id As Integer


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' An enabled update button means at least one field changed after Shown disabled it.
        If btn_Update.Enabled = True Then

            Dim answer = MsgBox("Would you like to save the changes made as you exit this area?", vbQuestion + vbYesNo, Pc)
            If answer = vbYes Then
                ' A blank title cancels the exit entirely, so the user can fill the title before
                ' the update runs.
                If Len(Trim(Asset_Product.Text)) = 0 Then
                    MsgBox("Please add a Asset Title description before attempting to edit this asset", vbInformation, Pc)
                    Asset_Product.Focus()
                    Exit Sub
                End If
                ' The update closes the form itself on success. Close below runs whether or not
                ' the update succeeded.
                btn_Update.PerformClick()
            End If
        End If
        Close()
    End Sub

    Private Sub Library_Asset_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The mask is disposed together with the form each time the form closes.
        Asset_Add_Mask.Dispose()
        Dispose()
    End Sub

    Private Sub Library_Asset_Add_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses are passed, with the form's Tag, to LoadHelpKey.
        LoadHelpKey(e, Tag)
    End Sub

    Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds the category list. Index 0 is always the "No Category" placeholder with id 0,
    ''' followed by one item per query row. ComboBuild stores the text together with its id, and
    ''' ComboItemD reads the id back. MaxRowSV is -1 on an empty result, so the loop is skipped and
    ''' only the placeholder remains. For example, two categories give three items.
    ''' </summary>
    Sub load_Category()
        Asset_Category.Items.Clear()
        ComboBuild(Asset_Category, "No Category", 0)
        OpenSV("Qry_Asset_Category_List")
        For i = 0 To MaxRowSV
            ComboBuild(Asset_Category, ViewSV("Category", i),
                               ViewSV("Category_id", i))

        Next
    End Sub

    ''' <summary>
    ''' Same pattern as load_Category: a "No Status" placeholder at index 0 with id 0, then the
    ''' query rows.
    ''' </summary>
    Sub load_Status()
        Asset_Status.Items.Clear()
        ComboBuild(Asset_Status, "No Status", 0)
        OpenSV("Qry_Asset_Status_List")
        For i = 0 To MaxRowSV
            ComboBuild(Asset_Status, ViewSV("Status", i),
                          ViewSV("Status_id", i))

        Next
    End Sub
    ''' <summary>
    ''' Same pattern again: a "No Location" placeholder at index 0, then one item per location row.
    ''' </summary>
    Sub Load_Location()
        Asset_Location.Items.Clear()
        ComboBuild(Asset_Location, "No Location", 0)
        OpenSV("Qry_Asset_Location_List")
        For i = 0 To MaxRowSV
            ComboBuild(Asset_Location, ViewSV("Location", i),
                          ViewSV("Location_id", i))

        Next
    End Sub

    Private Sub Library_Asset_Add_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Image_Change = 0
            added_item = 0
            ' Once Shown has set loaded to -1, Load skips all further setup.
            If loaded = -1 Then
                Exit Sub
            End If
            LoadHelp(Me)
            ' pass2 and pass1 are shared globals, so they must be set by the caller before the
            ' form is shown. They are copied here before any dialog opened from this form reuses
            ' them.
            Row_position = pass2
            asset_id = pass1
            current_id = pass1
            load_Category()
            load_Status()
            Load_Location()
            ' This is only a default. Shown overwrites it with grid column 11.
            Asset_Date.Value = Now


            ' A leftover temp image would look like a pending edit to Btn_Image and
            ' Preview_image_Click, so it is removed before any editing starts.
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
            ' The marker file remembers the webcam choice between sessions.
            ' R_Webcam_CheckedChanged creates it and Radio_Editor_CheckedChanged deletes it.
            If File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then
                R_Webcam.Checked = True
            End If

        Catch ex As Exception
            Dim originating_procedure = "Load Asset Edit"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Assett_Value_KeyDown(sender As Object, e As KeyEventArgs) Handles Assett_Value.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub Library_Asset_Add_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' This is set first so the radio handlers respond to the user from now on. Assigning
            ' values below still fires the TextChanged and SelectedIndexChanged handlers.
            loaded = -1

            Dim fileP As String
            ' Owner must be an A_Assets form. The grid columns used are: 3 sort title, 4 category
            ' text, 5 status, 6 location, 7 used by, 8 tag, 9 serial, 10 currency value, 11 date,
            ' 12 acquisition, 13 warranty, 14 compliance, 15 notes. btn_Update_Click writes to the
            ' same indexes.
            Asset_Date.Value = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(11).Value
            ' Title and quantity come from the database, not the grid, because grid column 3 holds
            ' the value built by Asset_Total_Sort. When no row is found, the form falls back to a
            ' blank title and a quantity of 1.
            OpenSV("SELECT * FROM [Qry_Asset_load] Where Asset_id = " & asset_id & ";")
            If MaxRowSV > -1 Then
                Asset_Product.Text = ViewSV("asset", 0)
                Quanitity.Text = ViewSV("Quanity", 0)
            Else
                Asset_Product.Text = ""
                Quanitity.Text = "1"
            End If
            ' Combos are matched on display text, not id. If nothing matches, the selection stays
            ' at -1. A match on the placeholder at index 0 is reset to -1 by the
            ' SelectedIndexChanged handler.
            Dim varA As String = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(4).Value
            For i = 0 To Asset_Category.Items.Count - 1
                Dim pass As String = Asset_Category.Items(i).ToString
                If pass = varA Then
                    Asset_Category.SelectedIndex = i
                    Exit For

                End If
            Next
            Dim varB As String = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(5).Value
            For i = 0 To Asset_Status.Items.Count - 1
                Dim pass As String = Asset_Status.Items(i).ToString
                If pass = varB Then
                    Asset_Status.SelectedIndex = i
                    Exit For

                End If
            Next
            Dim varC As String = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(6).Value
            For i = 0 To Asset_Location.Items.Count - 1
                Dim pass As String = Asset_Location.Items(i).ToString
                If pass = varC Then
                    Asset_Location.SelectedIndex = i
                    Exit For

                End If
            Next

            Asset_Used_By.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(7).Value
            Asset_Serial.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(9).Value
            Asset_Tag.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(8).Value
            Dim Value As String = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(10).Value
            ' The grid holds a formatted currency string. For example, "$1250.00" loses its
            ' leading "$" and shows as "1250.00". An empty cell or "$0.00" shows as a blank field.
            If Len(Value) > 0 And Value <> "$0.00" Then
                If Left1(Value, 1) = "$" Then
                    Assett_Value.Text = Right1(Value, Len(Value) - 1)
                Else
                    Assett_Value.Text = Value
                End If
            Else
                Assett_Value.Text = ""
            End If


            Asset_Aquisition.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(12).Value
            Asset_Warranty.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(13).Value
            Asset_Compliance.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(14).Value

            Asset_Notes.Text = CType(Owner, A_Assets).Record.Rows(Row_position).Cells(15).Value
            ' Every assignment above has already enabled the button through the change handlers.
            ' Disabling it here means only user edits count as changes.
            btn_Update.Enabled = False
            pass5 = 0

            Asset_Product.Focus()
            ' The preview and the delete button both follow whether a saved image file exists for
            ' this asset id.
            If File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                fileP = Portrait_Path & "Asset_" & asset_id & ".jpg"
                If File.Exists(fileP) Then
                    Asset_Common.load_Asset_Image(Preview_image, fileP)
                End If
                Preview_image.Visible = True
                btn_delete.Enabled = True
            Else
                Preview_image.Visible = False
                btn_delete.Enabled = False
            End If


        Catch ex As Exception
            Dim originating_procedure = "Edit Asset load"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Asset_Aquisition_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Aquisition.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Aquisition_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Asset_Aquisition.KeyPress
        ' Date_Only filters the characters typed into the date box.
        Date_Only(0, e)
    End Sub


    Private Sub Asset_Aquisition_Validating(sender As Object, e As CancelEventArgs) Handles Asset_Aquisition.Validating
        ' If date_Test returns 0, focus is kept in the field until the text passes the test.
        If date_Test(Asset_Aquisition.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Warranty_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Warranty.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Warranty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Asset_Warranty.KeyPress
        Date_Only(0, e)
    End Sub


    Private Sub Asset_Warranty_Validating(sender As Object, e As CancelEventArgs) Handles Asset_Warranty.Validating
        ' Same date check as acquisition: a result of 0 keeps focus in the field.
        If date_Test(Asset_Warranty.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Compliance_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Compliance.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Compliance_Validating(sender As Object, e As CancelEventArgs) Handles Asset_Compliance.Validating
        ' The compliance date gets the same validation as the other two date fields.
        If date_Test(Asset_Compliance.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Product_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Product.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Btn_acquisition_Click(sender As Object, e As EventArgs) Handles Btn_acquisition.Click
        ' The picker's returned text replaces the field, and focus goes back so the Validating
        ' check runs when the user leaves.
        Asset_Aquisition.Text = Activate_Date_Picker(Asset_Aquisition, Me)
        Asset_Aquisition.Focus()
    End Sub

    Private Sub btn_warranty_Click(sender As Object, e As EventArgs) Handles btn_warranty.Click
        Asset_Warranty.Text = Activate_Date_Picker(Asset_Warranty, Me)
        Asset_Warranty.Focus()
    End Sub
    Private Sub btn_Compliance_Click(sender As Object, e As EventArgs) Handles btn_Compliance.Click
        Asset_Compliance.Text = Activate_Date_Picker(Asset_Compliance, Me)
        Asset_Compliance.Focus()
    End Sub
    Private Sub Btn_Add_Category_Click(sender As Object, e As EventArgs) Handles Btn_Add_Category.Click
        Try

            ' pass4 tells Asset_New_Item which list to extend: 1 category, 2 status, 3 location.
            ' pass1 and pass2 are cleared so stale values from Load are not read back.
            pass4 = 1
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            ' pass1 = 1 on return means the dialog added nothing, so the list and selection are
            ' left alone.
            If pass1 = 1 Then Exit Sub
            ' After the reload, pass2 carries the new item's id. The loop selects the item whose
            ' stored id matches; for example, a returned id of 17 selects the item built with 17.
            Reset_Preload_windows()
            load_Category()
            For i = 0 To Asset_Category.Items.Count - 1
                If Common_Combobox.ComboItemD(Asset_Category, i) = pass2 Then
                    Asset_Category.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim originating_procedure = "Asset Category add new"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Add_Status_Click(sender As Object, e As EventArgs) Handles Btn_Add_Status.Click
        Try

            ' Same flow as Btn_Add_Category_Click, with pass4 = 2 for the status list.
            pass4 = 2
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Reset_Preload_windows()
            load_Status()
            For i = 0 To Asset_Status.Items.Count - 1
                If Common_Combobox.ComboItemD(Asset_Status, i) = pass2 Then
                    Asset_Status.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim originating_procedure = "Asset Status add new"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Add_Location_Click(sender As Object, e As EventArgs) Handles Btn_Add_Location.Click
        Try

            ' Same flow again, with pass4 = 3 for the location list.
            pass4 = 3
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Reset_Preload_windows()
            Load_Location()

            For i = 0 To Asset_Location.Items.Count - 1
                If Common_Combobox.ComboItemD(Asset_Location, i) = pass2 Then
                    Asset_Location.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim originating_procedure = "Asset Location add new"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Asset_Date_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Date.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Status_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Status.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Location_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Location.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Used_By_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Used_By.KeyDown

        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Serial_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Serial.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Tag_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Tag.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Category_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Category.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Asset_Notes_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Notes.KeyDown
        ' Only Escape is handled, and it moves focus back with Shift+Tab. Move_Return_Esc is not
        ' called here, so other keys, Return included, reach the notes box unchanged.
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    Private Sub Asset_Notes_TextChanged(sender As Object, e As EventArgs) Handles Asset_Notes.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Date_ValueChanged(sender As Object, e As EventArgs) Handles Asset_Date.ValueChanged
        btn_Update.Enabled = True
    End Sub


    ''' <summary>
    ''' Writes tbl_Asset first and then tbl_Asset_compliance, which holds Compliance and
    ''' Category_id. Save errors are reported and stop the update. When the asset row is not found, the grid row is
    ''' still rewritten and the success message still shows.
    ''' </summary>
    Private Sub btn_Update_Click(sender As Object, e As EventArgs) Handles btn_Update.Click
        Try
            ' pass15 ends as -1 only when an image change is committed below.
            pass15 = 0

            ' While evaluation is -1, nothing is written.
            If evaluation = -1 Then
                MsgBox("Unable to Update this Asset while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, vbInformation, Pc)
                Exit Sub
            End If

            Dim Value As String = ""
            If Len(Trim(Asset_Product.Text)) = 0 Then
                MsgBox("Please add a Asset Title description before attempting to edit this asset", vbInformation, Pc)
                Asset_Product.Focus()
                Exit Sub
            End If
            ' OpenSE, EditSE and SaveSE work on row 0 of the opened set. MaxRowSE is -1 when no
            ' asset row matches, and then every database and image step is skipped.
            OpenSE("SELECT * FROM [tbl_Asset] Where [asset_id]=" & asset_id & ";")
            If MaxRowSE > -1 Then
                EditSE("added", 0, Date_Short_Time(Asset_Date.Value))

                EditSE("Asset", 0, Trim(Asset_Product.Text))
                EditSE("Quanity", 0, Val(Quanitity.Text))

                EditSE("Status_id", 0, Common_Combobox.ComboItemD(Asset_Status, Asset_Status.SelectedIndex))
                EditSE("Location_id", 0, Common_Combobox.ComboItemD(Asset_Location, Asset_Location.SelectedIndex))

                EditSE("Used_BY", 0, Trim(Asset_Used_By.Text))
                EditSE("Serial", 0, Trim(Asset_Serial.Text))
                EditSE("Asset_Tag", 0, Trim(Asset_Tag.Text))

                ' A trailing ".00" is dropped before Val. For example, "1250.00" becomes "1250"
                ' and is stored as 1250. The same trimmed text is sent to the cloud.
                Value = Trim(Assett_Value.Text)
                If Len(Value) > 0 Then
                    Try
                        If Right1(Value, 3) = ".00" Then Value = Left1(Value, Len(Value) - 3)
                    Catch ex As Exception

                    End Try
                End If
                EditSE("Asset_Value", 0, Val(Value))
                EditSE("Acquisition", 0, Date_Short_Time(Trim(Asset_Aquisition.Text)))
                EditSE("Warranty", 0, Date_Short_Time(Trim(Asset_Warranty.Text)))
                EditSE("Notes", 0, Asset_Notes.Text)
                ' The stamp is taken before saving and becomes the last field of the cloud record.
                Cloud_Stamp = Cloud_Asset_Date_TimeStamp(2)
                Try
                    ' Rethrowing sends a save failure to the outer Catch. That skips the
                    ' compliance save, the cloud record, the image commit, the grid rewrite and
                    ' the Close.
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                ' Row 0 is edited without checking MaxRowSE, so a tbl_Asset_compliance row for
                ' this asset_id is expected to exist.
                OpenSE("SELECT * FROM [tbl_Asset_compliance] Where [asset_id]=" & asset_id & ";")
                EditSE("Compliance", 0, Date_Short_Time(Trim(Asset_Compliance.Text)))
                EditSE("Category_id", 0, Common_Combobox.ComboItemD(Asset_Category, Asset_Category.SelectedIndex))

                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try

                If Cloud_Active = -1 Then
                    ' The fields are joined with ☺ in a fixed order, starting with "2": id, date,
                    ' title, quantity, status id, location id, used by, serial, tag, value,
                    ' acquisition, warranty, compliance, category id, notes, stamp. A blank date
                    ' field still adds its separator, so the field count stays fixed.
                    Dim data_pass As String = "2"
                    data_pass = data_pass & "☺" & asset_id
                    data_pass = data_pass & "☺" & Convert_Date_For_Cloud(Asset_Date.Value)
                    data_pass = data_pass & "☺" & Trim(Asset_Product.Text)
                    data_pass = data_pass & "☺" & Trim(Quanitity.Text)
                    data_pass = data_pass & "☺" & Common_Combobox.ComboItemD(Asset_Status, Asset_Status.SelectedIndex)
                    data_pass = data_pass & "☺" & Common_Combobox.ComboItemD(Asset_Location, Asset_Location.SelectedIndex)
                    data_pass = data_pass & "☺" & Trim(Asset_Used_By.Text)
                    data_pass = data_pass & "☺" & Trim(Asset_Serial.Text)
                    data_pass = data_pass & "☺" & Trim(Asset_Tag.Text)
                    data_pass = data_pass & "☺" & Value

                    If Len(Trim(Asset_Aquisition.Text)) > 0 Then
                        data_pass = data_pass & "☺" & Convert_Date_For_Cloud(Trim(Asset_Aquisition.Text))
                    Else
                        data_pass = data_pass & "☺" & vbNullString
                    End If
                    If Len(Trim(Asset_Warranty.Text)) > 0 Then
                        data_pass = data_pass & "☺" & Convert_Date_For_Cloud(Trim(Asset_Warranty.Text))
                    Else
                        data_pass = data_pass & "☺" & vbNullString
                    End If
                    If Len(Trim(Asset_Compliance.Text)) > 0 Then
                        data_pass = data_pass & "☺" & Convert_Date_For_Cloud(Trim(Asset_Compliance.Text))
                    Else
                        data_pass = data_pass & "☺" & vbNullString
                    End If
                    data_pass = data_pass & "☺" & Common_Combobox.ComboItemD(Asset_Category, Asset_Category.SelectedIndex)
                    data_pass = data_pass & "☺" & Prepare_Comments_For_Cloud(Asset_Notes.Text)
                    data_pass = data_pass & "☺" & Cloud_Stamp
                    Create_Cloud_Asset(data_pass)
                End If

                ' Any existing saved file is deleted first because File.Copy fails when the
                ' destination already exists. An empty preview means the image was removed, and
                ' only the cloud copy needs deleting. Otherwise the temp file becomes the saved
                ' image and is then deleted.
                If Image_Change = True Then
                    Cloud_Porait_Change_Update()
                    pass15 = -1

                    If File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                        File.Delete(Portrait_Path & "Asset_" & asset_id & ".jpg")
                    End If
                    If Preview_image.Image Is Nothing Then
                        If Cloud_Active = -1 Then Save_Asset_Cloud_Image_File_Delete(asset_id)
                    Else
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                            File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & "Asset_" & asset_id & ".jpg")
                            File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                            If Cloud_Active = -1 Then Save_Asset_Cloud_Image_File_Add(Portrait_Path & "Asset_" & asset_id & ".jpg", asset_id)
                        End If
                    End If
                End If

            End If

            ' The grid row is rewritten from the controls using the same column indexes Shown read
            ' from. This keeps the list current without reloading it.
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(11).Value = Date_Short_Time(Asset_Date.Value)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(3).Value = Asset_Common.Asset_Total_Sort(CInt(Val(Quanitity.Text)), Trim(Asset_Product.Text))
            If Asset_Category.SelectedIndex > -1 Then
                ' No selection, including a placeholder choice that was reset to -1, leaves the
                ' grid cell empty.
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(4).Value = Asset_Category.Items(Asset_Category.SelectedIndex).ToString
            Else
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(4).Value = ""
            End If
            If Asset_Status.SelectedIndex > -1 Then
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(5).Value = Asset_Status.Items(Asset_Status.SelectedIndex).ToString
            Else
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(5).Value = ""
            End If
            If Asset_Location.SelectedIndex > -1 Then
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(6).Value = Asset_Location.Items(Asset_Location.SelectedIndex).ToString
            Else
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(6).Value = ""
            End If
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(7).Value = Trim(Asset_Used_By.Text)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(9).Value = Trim(Asset_Serial.Text)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(8).Value = Trim(Asset_Tag.Text)
            If Len(Trim(Assett_Value.Text)) = 0 Then
                ' In FormatCurrency, -1 uses the default number of decimals, TriState.True puts
                ' negatives in parentheses, and TriState.False turns off digit grouping. In a
                ' dollar locale, a blank value becomes "$0.00", which Shown later treats as empty,
                ' and 1250 becomes "$1250.00".
                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(10).Value = FormatCurrency(0, -1, TriState.UseDefault, TriState.True, TriState.False)
            Else

                CType(Owner, A_Assets).Record.Rows(Row_position).Cells(10).Value = FormatCurrency(Val(Trim(Assett_Value.Text)), -1, TriState.UseDefault, TriState.True, TriState.False)
            End If
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(12).Value = Date_Short_Time(Asset_Aquisition.Text)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(13).Value = Date_Short_Time(Asset_Warranty.Text)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(14).Value = Date_Short_Time(Asset_Compliance.Text)
            CType(Owner, A_Assets).Record.Rows(Row_position).Cells(15).Value = Trim(Asset_Notes.Text)

            ' Closing only after the success message means a failed update leaves the form open.
            MsgBox("The Asset..." & Carriage_R_D & Trim(Asset_Product.Text) & Carriage_R_D & "Has now been updated", vbInformation, Pc)
            Close()
        Catch ex As Exception
            Dim originating_procedure = "Edit Asset Update"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Asset_Product_TextChanged(sender As Object, e As EventArgs) Handles Asset_Product.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Category.SelectedIndexChanged
        btn_Update.Enabled = True
        ' Index 0 is the placeholder, so choosing it clears the selection. Setting -1 fires this
        ' handler again, but that call finds -1 and changes nothing.
        If Asset_Category.SelectedIndex = 0 Then
            Asset_Category.SelectedIndex = -1
        End If
    End Sub


    Private Sub Asset_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Status.SelectedIndexChanged
        btn_Update.Enabled = True
        ' Same placeholder reset for status.
        If Asset_Status.SelectedIndex = 0 Then
            Asset_Status.SelectedIndex = -1
        End If
    End Sub

    Private Sub Asset_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Location.SelectedIndexChanged
        btn_Update.Enabled = True
        ' Same placeholder reset for location.
        If Asset_Location.SelectedIndex = 0 Then
            Asset_Location.SelectedIndex = -1
        End If
    End Sub

    Private Sub Asset_Used_By_TextChanged(sender As Object, e As EventArgs) Handles Asset_Used_By.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Serial_TextChanged(sender As Object, e As EventArgs) Handles Asset_Serial.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Tag_TextChanged(sender As Object, e As EventArgs) Handles Asset_Tag.TextChanged
        btn_Update.Enabled = True
    End Sub
    Private Sub Assett_Value_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Assett_Value.KeyPress
        Numbers_Only(e, -1)
    End Sub
    Private Sub Assett_Value_TextChanged(sender As Object, e As EventArgs) Handles Assett_Value.TextChanged
        btn_Update.Enabled = True
        pass10 = -1
    End Sub

    Private Sub Asset_Aquisition_TextChanged(sender As Object, e As EventArgs) Handles Asset_Aquisition.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Warranty_TextChanged(sender As Object, e As EventArgs) Handles Asset_Warranty.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub Asset_Compliance_TextChanged(sender As Object, e As EventArgs) Handles Asset_Compliance.TextChanged
        btn_Update.Enabled = True
    End Sub

    Private Sub btn_Select_Click(sender As Object, e As EventArgs) Handles btn_Select.Click
        Try
            Dim answer As Integer
            ' An existing tag is replaced only after the user confirms.
            If Len(Trim(Asset_Tag.Text)) > 0 Then
                answer = MsgBox("An Asset Tag number already exists, do you wish to continue in searching for a Auto number?", vbYesNo + vbQuestion, Pc)
                If answer = vbNo Then
                    Exit Sub
                End If
            End If
            CursorBusy()
            ' While the counter is above 100000, each pass lowers it by 1, for at most 100 steps.
            ' For example, 100050 stops at 100000, and 100500 ends at 100400.
            For i = 0 To 99

                If asset_auto_number > 100000 Then
                    asset_auto_number = asset_auto_number - 1
                End If
            Next
            OpenSV("Qry_Asset_Auto")
nex:
            ' On a match the counter goes up by one and the scan restarts from the first row, so
            ' it finishes on a number no tag in Qry_Asset_Auto equals. For example, with tags 7
            ' and 8 and a counter of 7, it ends on 9.
            For i = 0 To MaxRowSV
                If asset_auto_number = ViewSV("asset_tag", i) Then
                    asset_auto_number = asset_auto_number + 1
                    GoTo nex
                End If

            Next

            Asset_Tag.Text = asset_auto_number
            ' The next free number is stored in tbl_startup. In the example it is saved as 10, and
            ' a failed save is ignored.
            asset_auto_number = asset_auto_number + 1
            OpenSE("tbl_startup")
            EditSE("Asset_auto_number_start", 0, asset_auto_number)

            Try
                SaveSE()
            Catch ex As Exception

            End Try
            CursorFree()
        Catch ex As Exception
            Dim originating_procedure = "Asset Auto Tag"
            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click
        Dim temp As String
        Dim sqlst As String
        Try
            If Len(Trim(Asset_Tag.Text)) = 0 Then
                MsgBox("Before using this option, enter a Asset Tag number to see if any other asset is using it.",
                       vbInformation, Pc)
                Exit Sub
            End If
            ' Each double quote is doubled so the tag fits inside the double-quoted SQL literal.
            ' For example, a"b becomes a""b.
            temp = Replace(Trim(Asset_Tag.Text), """", """""")
            ' An asset never matches its own tag, because its id is excluded when current_id is
            ' above 0.
            If current_id > 0 Then
                sqlst = "SELECT * FROM [Qry_Asset_Auto] WHERE [Asset_Tag] = """ & temp & """" &
                        " AND NOT [asset_id] = " & current_id & ";"
            Else
                sqlst = "SELECT * FROM [Qry_Asset_Auto] WHERE [Asset_Tag] = """ & temp & """" & ";"
            End If
            OpenSV(sqlst)

            ' Any returned row means another asset already uses this tag.
            If MaxRowSV > -1 Then
                MsgBox("Caution: This Asset Tag number in use by another asset.", vbCritical, Pc)
            Else
                MsgBox("This Asset Tag number is NOT in use by any other Asset.", vbInformation, Pc)
            End If
        Catch ex As Exception
            Dim originating_procedure = "Asset Auto test tag"

            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click
        Try
            Asset_Auto_View.ShowDialog()
        Catch ex As Exception
            Dim originating_procedure = "Auto asset view"

            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Try
            ' pass3 = -1 on return means no person was chosen. Otherwise PassA and PassB are
            ' joined with a space, and the result is trimmed so one blank part leaves no stray
            ' space.
            pass3 = 0
            Asset_Find_Person.ShowDialog()
            If pass3 = -1 Then Exit Sub
            Asset_Used_By.Text = Trim(PassA & " " & PassB)

        Catch ex As Exception
            Dim originating_procedure = "Asset Find People"

            err(originating_procedure, ex, "", 0)
        End Try
    End Sub
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        Dim fileP As String
        ' With no pending change, the saved file is shown. After an edit, the temp file is shown
        ' instead, so the viewer reflects uncommitted changes. The path is handed over through
        ' PassA and PassB.
        If Image_Change = 0 Then
            If Preview_image.Image IsNot Nothing Then
                If File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                    PassA = "Asset_Portrait"
                    PassB = Portrait_Path & "Asset_" & asset_id & ".jpg"
                    Main_Menu_portrait.ShowDialog()
                End If

            End If
        Else
            fileP = local_setting_path & "Asset_Image_Temp.jpg"
            If File.Exists(fileP) Then
                PassA = "Asset_Portrait"
                PassB = local_setting_path & "Asset_Image_Temp.jpg"
                Main_Menu_portrait.ShowDialog()
            End If

        End If
    End Sub
    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        Try
            ' When the image check returns -1, image editing is blocked.
            If Test_If_Cloud_Images_Are_Aloud() = -1 Then Exit Sub
            pass16 = 0
            If Radio_Editor.Checked = True Then
                ' The first editor session copies the saved image into the temp file so the editor
                ' works on a copy. Later sessions keep editing the same temp file.
                If Image_Change = False Then
                    If File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                            File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        End If
                        File.Copy(Portrait_Path & "Asset_" & asset_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                ' The block below runs only if the editor leaves pass16 True (-1).
                Common_Image_Editor.ShowDialog()
            Else
                ' pass2 = -1 goes into the webcam dialog. pass1 still 0 on return means nothing
                ' was captured.
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            If pass16 = True Then
                Dim fileP As String
                ' The preview is rebuilt from the temp file. If the temp file no longer exists,
                ' the preview is cleared as if the image was removed. Nothing reaches
                ' Portrait_Path until the update runs.
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    fileP = local_setting_path & "Asset_Image_Temp.jpg"
                    If File.Exists(fileP) Then
                        Asset_Common.load_Asset_Image(Preview_image, fileP)
                    End If
                    Preview_image.Visible = True
                    btn_delete.Enabled = True
                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_delete.Enabled = False
                End If

                Image_Change = True
                btn_Update.Enabled = True
            End If

        Catch ex As Exception
            Dim originating_procedure = "Asset Edit Image"

            err(originating_procedure, ex, "", 0)
        End Try

    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        ' File errors are ignored. The marker, holding the current time, is written once and only
        ' after Shown; an existing file is left untouched.
        On Error Resume Next
        If loaded = 0 Then Exit Sub
        If File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then Exit Sub

        Dim wTextFile As StreamWriter =
                New StreamWriter(local_setting_path & "Change_Image_Webcam.dat")

        wTextFile.WriteLine(Now)

        wTextFile.Close()
        wTextFile.Dispose()

    End Sub

    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        On Error Resume Next
        ' Choosing the editor deletes the marker, so the next session starts with the editor.
        If loaded = 0 Then Exit Sub
        If File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then File.Delete(local_setting_path & "Change_Image_Webcam.dat")
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Dim answer As Integer

        Try
            If Test_If_Cloud_Images_Are_Aloud() = -1 Then Exit Sub

            answer = MsgBox("Please confirm that you wish to remove this attached image", vbQuestion + vbYesNo, Pc)
            If answer = vbNo Then Exit Sub
            pass16 = -1

            ' Only the temp copy and the preview are removed here. The saved file and the cloud
            ' copy are deleted by btn_Update_Click, which treats an empty preview as a removal.
            Image_Change = True
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            Preview_image.Image = Nothing
            Preview_image.Visible = False
            btn_delete.Enabled = False
            btn_Update.Enabled = True

        Catch ex As Exception
            Dim originating_procedure = "Asset Edit Image Delete"

            err(originating_procedure, ex, "", 0)
        End Try
    End Sub

    Private Sub Quanitity_TextChanged(sender As Object, e As EventArgs) Handles Quanitity.TextChanged
        btn_Update.Enabled = True
    End Sub
    Private Sub Quanitity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Quanitity.KeyPress
        Numbers_Only(e, 0)
    End Sub
    Private Sub Quanitity_Validating(sender As Object, e As CancelEventArgs) Handles Quanitity.Validating
        ' A quantity of 0, a blank or a non-numeric value gives Val 0 and is replaced with 1. For
        ' example, "abc" becomes "1".
        If Val(Quanitity.Text) = 0 Then Quanitity.Text = 1
    End Sub


End Class
