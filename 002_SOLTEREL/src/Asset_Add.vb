' Adds new assets, typed in one at a time or loaded in bulk from an import list, by writing each
' one to an asset table and a compliance table; when cloud mode is on it also sends a delimited
' record to the cloud. The save handler is the hub: the Save button, the close prompt and the
' import loop all go through it, and the import loop sets import_assets so the handler stops after
' the database and cloud writes. The category, status and location lists are filled from queries
' on first load. Mask fields set through a separate dialog decide which entries survive each save.
' A temporary image file and a webcam marker file in the local settings folder are shared by the
' image, preview, delete and save handlers, and the dialogs exchange values through shared pass
' variables.
Imports System.IO
Imports System.Windows.Forms

Public Class Asset_Add
    ''' <summary>
    ''' Set to True (stored as -1 in this Integer) by the Shown handler, so that a later Load of the
    ''' same form skips rebuilding the lists. It also stops the radio handlers from writing or
    ''' deleting the webcam marker file while Load sets the radio button.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Id of the asset saved most recently from this form, or 0 after the fields are cleared.
    ''' Btn_test uses it to leave that asset out of the duplicate-tag query.
    ''' </summary>
    Dim current_id As Integer

    ''' <summary>
    ''' The nine mask fields are copied from the mask dialog. A value of 0 means the matching field
    ''' is cleared after each save, and any other value keeps it for the next asset.
    ''' </summary>
    Dim mask_category As Integer
    Dim mask_status As Integer
    Dim mask_location As Integer
    Dim mask_used_by As Integer

    Dim mask_Acquisition As Integer
    Dim mask_Warranty As Integer
    Dim mask_complaince As Integer

    Dim mask_notes As Integer
    Dim mask_image As Integer

    ''' <summary>
    ''' Reset to 0 on every Load and set to True after each save that goes through to the end of the
    ''' normal path.
    ''' </summary>
    Dim added_item As Integer
    ''' <summary>
    ''' While True, btn_Add_Click returns right after the database and cloud writes, so the import
    ''' loop can fill and save the next row without image handling, field clearing or a message box
    ''' per asset.
    ''' </summary>
    Dim import_assets As Integer

    ''' <summary>
    ''' Offers to save only when the title holds non-blank text. The save runs through PerformClick,
    ''' so it goes through the same validation and evaluation checks as the Save button before the
    ''' form closes.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        '*****************************************************************************
        ' Will close down this form
        '*****************************************************************************

        If Len(Trim(Asset_Product.Text)) > 0 Then
            If MsgBox("Would you like to save the changes made as you exit this area?" _
                      , vbQuestion + vbYesNo, Pc) = vbYes Then
                btn_Save.PerformClick()
            End If
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Disposes the mask dialog together with this form, so the next use of either starts from
    ''' fresh instances.
    ''' </summary>
    Private Sub Library_Asset_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        '*****************************************************************************
        ' Will ensure all resources are closed before the form is shut down
        '*****************************************************************************

        Asset_Add_Mask.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Library_Asset_Add_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        '*****************************************************************************
        '
        ' Works out what help file to display / view
        '
        '*****************************************************************************

        Call LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Auto-scaling is set before InitializeComponent creates the controls, and the rescale runs
    ''' after they exist; this order must be kept.
    ''' </summary>
    Public Sub New()

        '*****************************************************************************
        ' Will scale the form to the resolution of the monitor in use
        '*****************************************************************************

        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Item 0 is always the "No Category" placeholder with id 0, and the query rows follow from
    ''' index 1. The selection handler and the index-to-id lookups depend on that layout.
    ''' </summary>
    Sub load_Category()

        '*****************************************************************************
        ' Will load the combobox with a list of categories
        '*****************************************************************************

        Asset_Category.Items.Clear()
        Call ComboBuild(Asset_Category, "No Category", 0)
        Call OpenSV("Qry_Asset_Category_List")
        ' The loop runs 0 To MaxRowSV, so an empty query result (MaxRowSV of -1) adds nothing
        ' after the placeholder.
        For count1 = 0 To MaxRowSV
            Call ComboBuild(Asset_Category, ViewSV("Category", count1), ViewSV("Category_id", count1))
        Next count1
    End Sub

    ''' <summary>
    ''' Same layout as the category list: a "No Status" placeholder with id 0 at index 0, then one
    ''' entry per row of the status query.
    ''' </summary>
    Sub load_Status()

        '*****************************************************************************
        ' Will load the combobox with a list of statuses
        '*****************************************************************************

        Asset_Status.Items.Clear()
        Call ComboBuild(Asset_Status, "No Status", 0)
        Call OpenSV("Qry_Asset_Status_List")
        For count1 = 0 To MaxRowSV
            Call ComboBuild(Asset_Status, ViewSV("Status", count1), ViewSV("Status_id", count1))
        Next count1
    End Sub

    ''' <summary>
    ''' Same layout as the category list: a "No Location" placeholder with id 0 at index 0, then one
    ''' entry per row of the location query.
    ''' </summary>
    Sub Load_Location()

        '*****************************************************************************
        ' Will load the combobox with a list of locations
        '*****************************************************************************

        Asset_Location.Items.Clear()
        Call ComboBuild(Asset_Location, "No Location", 0)
        Call OpenSV("Qry_Asset_Location_List")
        For count1 = 0 To MaxRowSV
            Call ComboBuild(Asset_Location, ViewSV("Location", count1), ViewSV("Location_id", count1))
        Next count1
    End Sub

    ''' <summary>
    ''' added_item is reset before the loaded check, so it is cleared even when the form is shown
    ''' again and the rest of the setup is skipped.
    ''' </summary>
    Private Sub Library_Asset_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            added_item = 0
            If loaded = True Then Exit Sub

            Call LoadHelp(Me)
            ' *** load lists
            load_Category()
            load_Status()
            Load_Location()

            ' *** kill off any image files left behind
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then
                File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
            End If
            ' The marker file's presence alone picks the webcam option. Because loaded is still
            ' unset at this point, the CheckedChanged handler this fires returns without touching
            ' the file.
            If File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then
                R_Webcam.Checked = True
            End If

            Asset_Date.Value = Now

        Catch ex As Exception
            Call err("Load Asset Add", ex, "", 0)
        End Try
    End Sub

    Private Sub Assett_Value_KeyDown(sender As Object, e As KeyEventArgs) Handles Assett_Value.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    ''' <summary>
    ''' Runs for the Save button, from the close prompt and once per imported row. After the checks
    ''' it writes one row to Tbl_Asset and one to Tbl_Asset_Compliance under the same new id,
    ''' optionally sends a cloud record, moves the temp image into place, then clears the unmasked
    ''' fields. If get_unique_id does not return -1, the method leaves without saving and without a
    ''' message.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Save.Click

        '*****************************************************************************
        '
        ' Adds asset to table ... validates first to see that enough information has
        ' been entered to make the process.
        '
        '*****************************************************************************
        Dim new_id As Integer
        Dim temp5 As String
        Dim temp6 As String
        Dim OutString As String

        Dim displaytitle As String

        Try
            If evaluation = True Then
                MsgBox("Unable to Add this new Asset while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            OutString = ""

            ' The title is the one required field. A title of only spaces is rejected here,
            ' because the check trims before measuring, even though such text enables the Save
            ' button.
            If Len(Trim(Asset_Product.Text)) = 0 Then
                MsgBox("Please add a Asset Title description before attempting to add this asset" _
                       , MsgBoxStyle.Information, Pc)
                Asset_Product.Focus()
                Exit Sub
            End If

            ' *** add new Asset to database
            Call OpenSE($"Tbl_Asset")
            Call OpenSE2($"Tbl_Asset_Compliance")
            If get_unique_id(new_id, 84) = -1 Then
                ' Kept until the fields are cleared, so that Test leaves this asset out when
                ' checking whether its own tag is in use.
                current_id = new_id

                AddRowSE()

                Call RowDataSE("asset_id", new_id)
                ' The two tables are opened together, but the compliance row is added only after
                ' the asset row has been saved.
                Call RowDataSE("added", Date_Short_Time(Asset_Date.Value))
                Call RowDataSE("Asset", Trim(Asset_Product.Text))
                Call RowDataSE("Quanity", Val(Quanitity.Text))
                Call RowDataSE("Status_id", ComboItemD(Asset_Status, Asset_Status.SelectedIndex))
                Call RowDataSE("Location_id", ComboItemD(Asset_Location, Asset_Location.SelectedIndex))
                Call RowDataSE("Used_BY", Trim(Asset_Used_By.Text))
                Call RowDataSE("Serial", Trim(Asset_Serial.Text))
                Call RowDataSE("Asset_Tag", Trim(Asset_Tag.Text))
                ' The cloud time stamp is taken before the saves and is used only as the last
                ' field of the cloud record.
                Cloud_Stamp = Cloud_Asset_Date_TimeStamp(1)

                ' A trailing ".00" is removed before Val converts the text. For example, "150.00"
                ' becomes "150" and is stored as 150, while "12.50" is kept as it is and becomes
                ' 12.5. The trimmed text is also what goes into the cloud record.
                temp5 = Trim(Assett_Value.Text)
                If Len(temp5) > 0 Then
                    Try
                        If Right1(temp5, 3) = ".00" Then
                            temp5 = Left1(temp5, Len(temp5) - 3)
                        End If
                    Catch ex As Exception
                    End Try
                End If

                Call RowDataSE("Asset_Value", Val(temp5))

                Call RowDataSE("Acquisition", Date_Short_Time(Trim(Asset_Aquisition.Text)))
                Call RowDataSE("Warranty", Date_Short_Time(Trim(Asset_Warranty.Text)))
                Call RowDataSE("Notes", Asset_Notes.Text)

                Call UpdateRowSE()

                ' The rethrow sends a failed asset save to the outer handler, so no compliance row
                ' or cloud record is created for an asset that was not saved.
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try

                ' The compliance date and the category are kept in the second table, linked by the
                ' same asset_id.
                AddRowSE2()

                Call RowDataSE2("asset_id", new_id)
                Call RowDataSE2("Compliance", Date_Short_Time(Trim(Asset_Compliance.Text)))
                Call RowDataSE2("Category_id", ComboItemD(Asset_Category, Asset_Category.SelectedIndex))

                Call UpdateRowSE2()

                Try
                    SaveSE2()
                Catch ex As Exception
                    Throw
                End Try

                ' Builds one string of 17 fields joined by ChrW(9786), in this order: a leading
                ' "1", id, added date, title, quantity, status id, location id, used by, serial,
                ' tag, value, acquisition, warranty, compliance, category id, notes, stamp. Blank
                ' dates still add an empty field so that later fields keep their positions.
                If Cloud_Active = True Then

                    displaytitle = "1"
                    displaytitle &= ChrW(9786) & new_id
                    displaytitle &= ChrW(9786) & Convert_Date_For_Cloud(Asset_Date.Value)
                    displaytitle &= ChrW(9786) & Microsoft.VisualBasic.Trim(Asset_Product.Text)
                    ' Quantity goes to the cloud as the trimmed text, while the database row
                    ' received Val of the same text.
                    displaytitle &= ChrW(9786) & Microsoft.VisualBasic.Trim(Quanitity.Text)
                    displaytitle &= ChrW(9786) & ComboItemD(Asset_Status, Asset_Status.SelectedIndex)
                    displaytitle &= ChrW(9786) & ComboItemD(Asset_Location, Asset_Location.SelectedIndex)
                    displaytitle &= ChrW(9786) & Microsoft.VisualBasic.Trim(Asset_Used_By.Text)
                    displaytitle &= ChrW(9786) & Microsoft.VisualBasic.Trim(Asset_Serial.Text)
                    displaytitle &= ChrW(9786) & Microsoft.VisualBasic.Trim(Asset_Tag.Text)
                    displaytitle &= ChrW(9786) & temp5

                    If Len(Microsoft.VisualBasic.Trim(Asset_Aquisition.Text)) > 0 Then
                        displaytitle &= ChrW(9786) & Convert_Date_For_Cloud(Microsoft.VisualBasic.Trim(Asset_Aquisition.Text))
                    Else
                        displaytitle &= ChrW(9786) & ""
                    End If
                    If Len(Microsoft.VisualBasic.Trim(Asset_Warranty.Text)) > 0 Then
                        displaytitle &= ChrW(9786) & Convert_Date_For_Cloud(Microsoft.VisualBasic.Trim(Asset_Warranty.Text))
                    Else
                        displaytitle &= ChrW(9786) & ""
                    End If
                    If Len(Microsoft.VisualBasic.Trim(Asset_Compliance.Text)) > 0 Then
                        displaytitle &= ChrW(9786) & Convert_Date_For_Cloud(Microsoft.VisualBasic.Trim(Asset_Compliance.Text))
                    Else
                        displaytitle &= ChrW(9786) & ""
                    End If

                    displaytitle &= ChrW(9786) & ComboItemD(Asset_Category, Asset_Category.SelectedIndex)
                    displaytitle &= ChrW(9786) & Prepare_Comments_For_Cloud(Asset_Notes.Text)

                    displaytitle &= ChrW(9786) & Cloud_Stamp

                    Create_Cloud_Asset(displaytitle)

                End If

                ' During an import the method stops here, so the fields keep their values and
                ' current_id keeps this id until the import loop resets them.
                If import_assets = True Then Exit Sub

                ' A temp image exists only if the image dialog, the webcam or the preview left one
                ' behind. It is copied to the portrait folder as Asset_<id>.jpg, for example
                ' Asset_42.jpg for id 42, and then removed, and the same permanent file is
                ' uploaded when cloud mode is on.
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then


                    Cloud_Porait_Change_Update()

                    ' *** save temp image if present
                    File.Copy(local_setting_path & "Asset_Image_Temp.jpg", Portrait_Path & "Asset_" & new_id & ".jpg")
                    File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

                    ' *** save to cloud
                    If Cloud_Active = True Then
                        Save_Asset_Cloud_Image_File_Add(Portrait_Path & "Asset_" & new_id & ".jpg", new_id)
                    End If

                End If
            Else
                Exit Sub
            End If

            ' The title is kept before the clear-down so the confirmation message can name the
            ' asset just added.
            temp6 = Trim(Asset_Product.Text)

            Asset_Date.Value = Now

            Asset_Product.Text = ""
            Quanitity.Text = "1"
            ' Each masked field is cleared only when its mask is 0. Title, serial, tag and value
            ' are always cleared, and quantity always goes back to 1.
            If mask_category = 0 Then Asset_Category.SelectedIndex = -1
            If mask_status = 0 Then Asset_Status.SelectedIndex = -1
            If mask_location = 0 Then Asset_Location.SelectedIndex = -1
            If mask_used_by = 0 Then Asset_Used_By.Text = ""

            Asset_Serial.Text = ""
            Asset_Tag.Text = ""
            ' Resetting the id means the next tag test checks against every asset again.
            current_id = 0
            Assett_Value.Text = ""

            If mask_Acquisition = 0 Then Asset_Aquisition.Text = ""
            If mask_Warranty = 0 Then Asset_Warranty.Text = ""
            If mask_complaince = 0 Then Asset_Compliance.Text = ""
            If mask_notes = 0 Then Asset_Notes.Text = ""
            ' With the image masked, the preview stays on screen, but the temp file is still
            ' removed below, so the picture is not attached to the next asset unless a new one is
            ' loaded.
            If mask_image = 0 Then
                Preview_image.Image = Nothing
                btn_delete.Enabled = False
            End If

            ' *** make sure not possible to save image just added
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then
                File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
            End If

            MsgBox("The Asset..." & Carriage_R_D & temp6 & Carriage_R_D & "Has been added", vbInformation, Pc)

            Asset_Product.Focus()
            added_item = True

        Catch ex As Exception
            Call err("Saved Asset", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The mask dialog returns its nine choices in pass1 to pass9, in the order category, status,
    ''' location, used by, acquisition, warranty, compliance, notes, image. They must be read
    ''' straight after ShowDialog, before another dialog reuses those variables.
    ''' </summary>
    Private Sub btn_Mask_Click(sender As Object, e As EventArgs) Handles btn_Mask.Click

        '*****************************************************************************
        '
        ' Provides the user with an interface to set which fields to not clear when
        ' saving records
        '
        '*****************************************************************************

        Asset_Add_Mask.ShowDialog()

        mask_category = pass1
        mask_status = pass2
        mask_location = pass3
        mask_used_by = pass4

        mask_Acquisition = pass5
        mask_Warranty = pass6
        mask_complaince = pass7

        mask_notes = pass8
        mask_image = pass9

        ' *** set mask icon
        If pass1 = True Or pass2 = True Or pass3 = True Or pass4 = True Or pass5 = True Or
           pass6 = True Or pass7 = True Or pass8 = True Or pass9 = True Then
            ' The button icon shows whether any field is currently masked, so the user can see
            ' that values will carry over to the next asset.
            btn_Mask.Image = My.Resources.Mask_Active
        Else
            btn_Mask.Image = My.Resources.Mask_None
        End If

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' Marks the form as loaded only once it is on screen, after Load has finished setting its
    ''' controls, and puts the cursor in the title box.
    ''' </summary>
    Private Sub Library_Asset_Add_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        '*****************************************************************************
        '
        ' opens form to start
        ' incase of re-opening
        '
        '*****************************************************************************
        loaded = True
        Asset_Product.Focus()
    End Sub

    Private Sub Asset_Aquisition_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Aquisition.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Aquisition_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Asset_Aquisition.KeyPress
        Call Date_Only(0, e)
    End Sub

    ''' <summary>
    ''' Cancelling the validation keeps focus in the acquisition box until date_Test accepts its
    ''' text.
    ''' </summary>
    Private Sub Asset_Aquisition_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Aquisition.Validating
        If date_Test(Asset_Aquisition.Text, 0) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Asset_Warranty_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Warranty.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Warranty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Asset_Warranty.KeyPress
        Call Date_Only(0, e)
    End Sub

    Private Sub Asset_Warranty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Warranty.Validating
        If date_Test(Asset_Warranty.Text, 0) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Asset_Compliance_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Compliance.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    ''' <summary>
    ''' Unlike the acquisition and warranty boxes, the compliance box has no Date_Only key filter,
    ''' so here date_Test is the only check on what is typed.
    ''' </summary>
    Private Sub Asset_Compliance_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Compliance.Validating
        If date_Test(Asset_Compliance.Text, 0) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Asset_Product_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Product.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    ''' <summary>
    ''' The button follows the raw length, so the Save button is enabled as soon as any character,
    ''' even a space, is typed; the trimmed check in the save handler rejects blank titles.
    ''' </summary>
    Private Sub Asset_Product_TextChanged(sender As Object, e As EventArgs) Handles Asset_Product.TextChanged
        If Len(Asset_Product.Text) > 0 Then
            btn_Save.Enabled = True
        Else
            btn_Save.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The date picker's result replaces the box text, and focus returns to the box so its
    ''' Validating check runs when the user leaves it.
    ''' </summary>
    Private Sub Btn_acquisition_Click(sender As Object, e As EventArgs) Handles Btn_acquisition.Click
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

    ''' <summary>
    ''' pass4 tells the shared new-item dialog which list is being added to (1 here, 2 for status, 3
    ''' for location), and pass1 and pass2 are cleared first so values left by an earlier dialog
    ''' cannot be mistaken for a result.
    ''' </summary>
    Private Sub Btn_Add_Category_Click(sender As Object, e As EventArgs) Handles Btn_Add_Category.Click

        '*****************************************************************************
        '
        ' Adds an item to the combobox list
        '
        '*****************************************************************************

        Try
            pass4 = 1
            pass1 = 0
            pass2 = 0

            Asset_New_Item.ShowDialog()
            ' When the dialog leaves pass1 at 1, the list is left as it was. Otherwise the list is
            ' rebuilt and the entry whose stored id equals pass2 is selected; if no entry matches,
            ' the selection is not changed.
            If pass1 = 1 Then Exit Sub

            Call Reset_Preload_windows()

            Call load_Category()

            For count1 = 0 To Asset_Category.Items.Count - 1
                If ComboItemD(Asset_Category, count1) = pass2 Then
                    Asset_Category.SelectedIndex = count1
                    Exit For
                End If
            Next count1

        Catch ex As Exception
            Call err("Asset Category add new", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as adding a category, with pass4 set to 2 and the status list rebuilt and searched
    ''' for the id returned in pass2.
    ''' </summary>
    Private Sub Btn_Add_Status_Click(sender As Object, e As EventArgs) Handles Btn_Add_Status.Click
        Try
            pass4 = 2
            pass1 = 0
            pass2 = 0

            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Call Reset_Preload_windows()

            Call load_Status()

            For count1 = 0 To Asset_Status.Items.Count - 1
                If ComboItemD(Asset_Status, count1) = pass2 Then
                    Asset_Status.SelectedIndex = count1
                    Exit For
                End If
            Next count1

        Catch ex As Exception
            Call err("Asset Status add new", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as adding a category, with pass4 set to 3 and the location list rebuilt and
    ''' searched for the id returned in pass2.
    ''' </summary>
    Private Sub Btn_Add_Location_Click(sender As Object, e As EventArgs) Handles Btn_Add_Location.Click
        Try
            pass4 = 3
            pass1 = 0
            pass2 = 0

            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Call Reset_Preload_windows()

            Call Load_Location()

            For count1 = 0 To Asset_Location.Items.Count - 1
                If ComboItemD(Asset_Location, count1) = pass2 Then
                    Asset_Location.SelectedIndex = count1
                    Exit For
                End If
            Next count1

        Catch ex As Exception
            Call err("Asset Location add new", ex, "", 0)
        End Try
    End Sub

    Private Sub Asset_Date_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Date.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Status_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Status.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Location_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Location.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Used_By_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Used_By.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Serial_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Serial.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Tag_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Tag.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Category_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Category.KeyDown
        Call Move_Return_Esc(e, Me)
    End Sub

    ''' <summary>
    ''' Only Escape is handled, so Enter keys reach the notes box unchanged. Escape is swallowed,
    ''' and Shift+Tab is sent to move focus to the previous control.
    ''' </summary>
    Private Sub Asset_Notes_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Notes.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    Private Sub Asset_Notes_TextChanged(sender As Object, e As EventArgs) Handles Asset_Notes.TextChanged

    End Sub

    Private Sub Asset_Date_ValueChanged(sender As Object, e As EventArgs) Handles Asset_Date.ValueChanged

    End Sub

    Private Sub Assett_Value_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Assett_Value.KeyPress
        Call Numbers_Only(e, -1)
    End Sub

    Private Sub Assett_Value_TextChanged(sender As Object, e As EventArgs) Handles Assett_Value.TextChanged

    End Sub

    ''' <summary>
    ''' Index 0 is the placeholder, so picking it is turned into no selection. The event fires again
    ''' for -1, but that index is not 0, so the handler does not loop.
    ''' </summary>
    Private Sub Asset_Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Category.SelectedIndexChanged
        ' *** Don't allow blank value
        If Asset_Category.SelectedIndex = 0 Then
            Asset_Category.SelectedIndex = -1
        End If
    End Sub

    Private Sub Asset_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Status.SelectedIndexChanged
        ' *** Don't allow blank value
        If Asset_Status.SelectedIndex = 0 Then
            Asset_Status.SelectedIndex = -1
        End If
    End Sub

    Private Sub Asset_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Location.SelectedIndexChanged
        ' *** Don't allow blank value
        If Asset_Location.SelectedIndex = 0 Then
            Asset_Location.SelectedIndex = -1
        End If
    End Sub

    Private Sub Asset_Used_By_TextChanged(sender As Object, e As EventArgs) Handles Asset_Used_By.TextChanged

    End Sub

    ''' <summary>
    ''' Picks the lowest tag number at or above the stored counter that no asset uses, puts it in
    ''' the tag box and saves the counter plus one as the start for next time.
    ''' </summary>
    Private Sub btn_Select_Click(sender As Object, e As EventArgs) Handles btn_Select.Click

        '*****************************************************************************
        '
        ' Selects the next number that is availible for an asset
        '
        '*****************************************************************************

        Dim count1 As Integer

        Try
            ' *** check if already has a reference

            If Len(Trim(Asset_Tag.Text)) > 0 Then
                Dim msgresult As Integer
                msgresult = MsgBox("An Asset Tag number already exists, do you wish to continue in searching for a Auto number?", vbQuestion + vbYesNo, Pc)
                If msgresult = vbNo Then Exit Sub

            End If

            Call CursorBusy()

            ' *** tidy incase of an error previously
            For count1 = 0 To 99 Step 1
                ' This runs 100 times and lowers the counter by one each time it is above 100000,
                ' so it goes down by at most 100 but never below 100000. For example, 100003
                ' becomes 100000, and 100250 becomes 100150.
                If asset_auto_number > 100000 Then asset_auto_number -= 1
            Next

            Call OpenSV("Qry_Asset_Auto")
Top:
56:
            ' On a match the counter is raised and GoTo restarts the For loop at row 0, so the
            ' scan ends only after a full pass with no match. For example, with tags 5, 6 and 8
            ' and a start of 5, the search goes 5 then 6 then 7, and 7 is returned.
            For count1 = 0 To MaxRowSV
                If asset_auto_number = ViewSV("asset_tag", count1) Then
                    asset_auto_number += 1
                    GoTo Top
                End If
            Next count1


            ' The chosen number is shown in the box, and the counter that goes to tbl_startup is
            ' one higher, so the next search starts past it. A failed save of the counter is
            ' ignored.
            Asset_Tag.Text = asset_auto_number
            asset_auto_number += 1
            Call OpenSE($"tbl_startup")
            Call EditSE("Asset_auto_number_start", 0, asset_auto_number)
            Try
                SaveSE()
            Catch ex As Exception
            End Try
            Call CursorFree()

        Catch ex As Exception
            Call err("Asset Auto Tag", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click

        '******************************************************************************************
        ' Tests a number to see if it already exists
        '******************************************************************************************
        Dim temp As String
        Dim temp1 As String

        Try
            If Len(Trim(Asset_Tag.Text)) = 0 Then
                MsgBox("Before using this option, enter a Asset Tag number to see if any other asset is using it." _
                       , vbInformation, Pc)
                Exit Sub
            End If

            temp = Trim(Asset_Tag.Text)
            ' Doubled quote marks keep the tag inside the quoted string literal; for example, AB"1
            ' is sent as "AB""1".
            temp = Replace(temp, Chr(34), Chr(34) & Chr(34))

            If current_id > 0 Then
                temp1 = "SELECT * FROM [Qry_Asset_Auto] WHERE [Asset_Tag] = " & Chr(34) & temp & Chr(34) & " AND NOT [asset_id] = " & current_id & ";"
            Else
                temp1 = "SELECT * FROM [Qry_Asset_Auto] WHERE [Asset_Tag] = " & Chr(34) & temp & Chr(34) & ";"
            End If
            Call OpenSV(temp1)

            ' MaxRowSV is -1 when the query returns no rows, so any value above -1 means at least
            ' one other asset has this tag.
            If MaxRowSV > -1 Then
                MsgBox("Caution: This Asset Tag number in use by another asset." _
                       , vbCritical, Pc)
            Else
                MsgBox("This Asset Tag number is NOT in use by any other Asset." _
                       , vbInformation, Pc)
            End If

        Catch ex As Exception
            Call err("Asset Auto test tag", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click

        '******************************************************************************************
        ' Shows asset numbers which have been assigned
        '******************************************************************************************

        Try
            Asset_Auto_View.ShowDialog()
        Catch ex As Exception
            Call err("Auto asset view", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' pass3 is cleared before the dialog. If it comes back True nothing changes; otherwise the
    ''' first and last names in PassA and PassB are joined and trimmed, so "A" with an empty last
    ''' name gives "A".
    ''' </summary>
    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Try
            pass3 = 0
            Asset_Find_Person.ShowDialog()
            If pass3 = True Then Exit Sub

            Asset_Used_By.Text = Trim(PassA & " " & PassB)

        Catch ex As Exception
            Call err("Asset Find People", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        '*****************************************************************************
        '
        ' Loads an image for the asset via the image editor or the webcam
        '
        '*****************************************************************************
        Dim temp As String

        Try
            ' Nothing happens when Test_If_Cloud_Images_Are_Aloud returns True.
            If Test_If_Cloud_Images_Are_Aloud() = True Then Exit Sub

            ' pass16 is cleared so that only the chosen dialog can mark a new image. For the
            ' webcam, a pass1 still at 0 after the dialog ends the method before the preview is
            ' touched.
            pass16 = 0

            If Radio_Editor.Checked = True Then
                Common_Image_Editor.ShowDialog()
            Else
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = True
            End If

            ' The preview follows the temp file. If it exists, it is loaded and the delete button
            ' is enabled; if not, the preview is hidden and delete is disabled.
            If pass16 = True Then
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then
                    temp = local_setting_path & "Asset_Image_Temp.jpg"

                    If File.Exists(temp) = True Then _
                                load_Asset_Image(Preview_image, temp)

                    Preview_image.Visible = True
                    btn_delete.Enabled = True
                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_delete.Enabled = False
                End If
            End If

        Catch ex As Exception
            Call err("Asset New Edit Image", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The enlarged view is shown only for an unsaved temp image; the portrait dialog is told what
    ''' to display through PassA and PassB.
    ''' </summary>
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click

        '*****************************************************************************
        ' On clicking the image will show the larger view of the asset image
        '*****************************************************************************

        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = False Then Exit Sub
        Dim imagepath As String
        imagepath = local_setting_path & "Asset_Image_Temp.jpg"

        PassA = "Asset_Portrait"
        PassB = imagepath
        Main_Menu_portrait.ShowDialog()

    End Sub

    ''' <summary>
    ''' The marker file's presence alone records that the webcam is the chosen image source, and
    ''' Load reads it on the next opening. The write is skipped during Load and when the file
    ''' already exists.
    ''' </summary>
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged

        '***************************************************************************************************
        ' Will create the file that controls if the webcam feed is in use when adding a Asset
        '***************************************************************************************************
        On Error Resume Next

        If loaded = False Then Exit Sub
        If File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then Exit Sub

        Dim sw1 As New StreamWriter(local_setting_path & "Change_Image_Webcam.dat")
        sw1.WriteLine(Now)
        sw1.Close()
        sw1.Dispose()
    End Sub

    ''' <summary>
    ''' Removing the marker file makes the editor the default the next time the form loads.
    ''' </summary>
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged

        ' *********************************************************************************
        ' will delete the file that controls whether the webcam is in use or not
        ' *********************************************************************************
        On Error Resume Next

        If loaded = False Then Exit Sub
        If File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then _
                        File.Delete(local_setting_path & "Change_Image_Webcam.dat")

    End Sub

    ''' <summary>
    ''' Removing the temp file is enough to drop the image, because the save handler attaches only
    ''' what is in that file.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click

        '*****************************************************************************
        ' Deletes the selected image
        '*****************************************************************************

        Try
            If Test_If_Cloud_Images_Are_Aloud() = True Then Exit Sub
            If MsgBox("Please confirm that you wish to remove this attached image", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            Preview_image.Image = Nothing
            Preview_image.Visible = False
            btn_delete.Enabled = False

        Catch ex As Exception
            Call err("Asset New Delete", ex, "", 0)
        End Try
    End Sub

    Private Sub Asset_Aquisition_TextChanged(sender As Object, e As EventArgs) Handles Asset_Aquisition.TextChanged

    End Sub

    Private Sub Asset_Warranty_TextChanged(sender As Object, e As EventArgs) Handles Asset_Warranty.TextChanged

    End Sub

    Private Sub Asset_Compliance_TextChanged(sender As Object, e As EventArgs) Handles Asset_Compliance.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Quanitity.TextChanged

    End Sub

    Private Sub Quanitiy_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Quanitity.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Val gives 0 for empty, zero or non-numeric text, so any of these leaves quantity at 1.
    ''' </summary>
    Private Sub Quanitiy_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Quanitity.Validating
        If Val(Quanitity.Text) = 0 Then Quanitity.Text = 1
    End Sub
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    ''' <summary>
    ''' Fills the form from each checked row of the import list and saves it through btn_Add_Click.
    ''' Category, status, location, used by and notes are never overwritten, so whatever is set on
    ''' the form before importing is applied to every imported asset.
    ''' </summary>
    Private Sub Btn_Import_Click(sender As Object, e As EventArgs) Handles Btn_Import.Click
        Dim msgresult As Integer
        Dim temptext As String

        Try
            If Cloud_Active = True Then
                MsgBox("Using the import function can load in many records, as a security measure this cannot happen in Cloud Mode and must be done at the Church Office.", vbInformation, Pc)
                Exit Sub
            End If

            ' *** Make sure connection is to server
            If Cloud_Active = True Then
                MsgBox("Using the import function can load in many records, as a security measure this cannot happen in Cloud Mode and must be done at the Church Office.", vbInformation, Pc)
                Exit Sub
            End If


            msgresult = MsgBox("The import program will not import the fields of 'Added', 'Category', 'Status', 'Location','Used By' or 'Notes'." _
                    + Carriage_R_D + "If you pre setup these fields in the Add Asset Window before importing new Assets then these selections will be added to each imported asset.", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Pc)

            If msgresult = vbCancel Then Exit Sub

            ' The splash dialog and then the import dialog each report through pass1, and either
            ' can end the import before any row is read. The import dialog is disposed on that
            ' exit as well as at the end.
            Asset_Import_Splash.ShowDialog()
            If pass1 = True Then Exit Sub

            Asset_Import.ShowDialog()
            If pass1 = False Then
                Asset_Import.Dispose()
                Exit Sub
            End If

            Call CursorBusy()

            ' *** convert Fields into indext numbers
            Dim newfields(Asset_Import.Import.Items.Count - 1) As Integer
            For count2 = 0 To Asset_Import.Import.Items.Count - 1
                newfields(count2) = ListItemD(Asset_Import.Import, count2)
            Next count2

            ' This flag makes each save return straight after the database and cloud writes. It is
            ' cleared after the loop and in the catch block.
            import_assets = True

            For count = 0 To Asset_Import.People.Items.Count - 1

                ' The imported fields are cleared before every row, because the save handler does
                ' not clear them during an import; without this, a row with an empty column would
                ' inherit the previous row's value.
                Asset_Product.Text = ""
                Quanitity.Text = "1"
                Assett_Value.Text = ""
                Asset_Serial.Text = ""
                Asset_Tag.Text = ""
                Asset_Aquisition.Text = ""
                Asset_Warranty.Text = ""
                Asset_Compliance.Text = ""

                If Asset_Import.People.GetItemChecked(count) = False Then
                Else
                    ' Each row's text is split on commas, and column n is read from newtext(n). A
                    ' row with fewer parts than mapped columns raises an exception, which goes to
                    ' the catch block and ends the rest of the import.
                    Dim newtext() As String = ListDesc(Asset_Import.People, count).Split(","c)
                    For count1 = 0 To UBound(newfields)

                        If newfields(count1) > 0 Then
                            temptext = newtext(count1)
                            Select Case newfields(count1)

                                Case 1  ' *** Title
                                    ' The cut lengths are 80 characters for the title, 40 for
                                    ' serial and tag, and 10 for dates; for example, an
                                    ' 85-character title keeps its first 80 characters.
                                    If Len(temptext) > 80 Then temptext = temptext.Substring(0, 80)
                                    Asset_Product.Text = temptext

                                Case 2  ' *** Quantity
                                    Quanitity.Text = Val(temptext)

                                Case 3  ' Value
                                    ' A leading dollar sign is removed before Val, so "$250"
                                    ' becomes "250" and is stored as 250.
                                    If Left1(temptext, 1) = "$" Then temptext = Right1(temptext, Len(temptext) - 1)
                                    Assett_Value.Text = Val(temptext)

                                Case 4  ' Serial
                                    If Len(temptext) > 40 Then temptext = temptext.Substring(0, 40)
                                    Asset_Serial.Text = temptext

                                Case 5  ' Tag
                                    If Len(temptext) > 40 Then temptext = temptext.Substring(0, 40)
                                    Asset_Tag.Text = temptext

                                Case 6 ' Acquisition
                                    If Len(temptext) > 10 Then temptext = temptext.Substring(0, 10)
                                    Asset_Aquisition.Text = temptext

                                Case 7  ' Warranty
                                    If Len(temptext) > 10 Then temptext = temptext.Substring(0, 10)
                                    Asset_Warranty.Text = temptext

                                Case 8  ' compliance
                                    If Len(temptext) > 10 Then temptext = temptext.Substring(0, 10)
                                    Asset_Compliance.Text = temptext

                            End Select
                        End If
                    Next count1

                    ' Rows that end up with an empty title are skipped and not saved. Dummy is
                    ' passed as the event arguments, since the save handler does not read them.
                    If Len(Asset_Product.Text) > 0 Then btn_Add_Click(sender, Dummy)

                End If
            Next count
            import_assets = False
            ' The last imported asset's id is still held after the loop, so it is cleared along
            ' with the imported fields to leave the form ready for a new entry.
            current_id = 0

            Asset_Product.Text = ""
            Quanitity.Text = "1"
            Assett_Value.Text = ""
            Asset_Serial.Text = ""
            Asset_Tag.Text = ""
            Asset_Aquisition.Text = ""
            Asset_Warranty.Text = ""
            Asset_Compliance.Text = ""
            Asset_Import.Dispose()
            MsgBox("All Asset Items selected have now been imported", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            ' The flag is cleared here as well, so that a failed import does not leave later saves
            ' returning early.
            import_assets = False
            Call CursorFree()
            Call err("Asset Import", ex, "", 0)
        End Try
    End Sub

End Class
