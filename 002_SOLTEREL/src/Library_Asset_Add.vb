' Adds library assets, either one at a time from the form or in bulk from an import list, and
' saves each one as an asset row plus one link row per checked category. Load fills the copy,
' status, type and category lists for the current library, and choosing a type fills in its
' default loan period. The add handler checks the input, saves the rows, sends a ☺-joined record
' to the cloud routine when cloud mode is on, and links the new asset to an original when
' primary_id is set. It then clears every field that the mask does not keep. The import handler
' sets import_assets to -1, which turns off that checking and clearing, and calls the add handler
' once for each checked row. The shared pass1 to pass7 values carry choices to and from the
' dialogs, so they are read straight after each ShowDialog.
Imports System.Data.OleDb
Imports System.Math

Public Class Library_Asset_Add

    ''' <summary>
    ''' Set to -1 once the form has been shown, after which Load exits before filling any list, so
    ''' the lists are never filled twice.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Keeps the copy dialog's auto-fill choice (pass2) between uses, so the dialog opens with the
    ''' last choice next time.
    ''' </summary>
    Dim Auto_fill_memory As Integer

    ''' <summary>
    ''' Mask flags from the mask dialog: -1 keeps the field's value after a save, and 0 clears it.
    ''' </summary>
    Dim mask_Author As Integer
    Dim mask_Type As Integer
    Dim mask_comment As Integer
    Dim mask_category As Integer
    Dim mask_isbn As Integer
    Dim mask_title As Integer
    Dim mask_copy As Integer
    Dim mask_status As Integer
    ''' <summary>
    ''' Becomes -1 after any save succeeds, imports included. Load resets it to 0, and on close it
    ''' decides whether to offer a reload.
    ''' </summary>
    Dim added_item As Integer
    ''' <summary>
    ''' Id of the existing asset chosen when adding a copy, or 0 for none. It is reset on every
    ''' change of the copy combo.
    ''' </summary>
    Dim primary_id As Integer
    ''' <summary>
    ''' Set to -1 while code resets the copy combo, so its change handler returns at once instead of
    ''' reopening the copy dialog.
    ''' </summary>
    Dim resetting As Integer
    ''' <summary>
    ''' Set to -1 while the import drives btn_Add_Click, which then skips its checks, its field
    ''' clearing and its confirmation message.
    ''' </summary>
    Dim import_assets As Integer

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        'Closes this form

        If (Len(Me.Asset_Title.Text) > 0 Or Len(Me.Asset_author.Text) > 0) Then
            ' Only the title and author are checked for unsaved input; text in any other field
            ' closes without a warning.
            If (MsgBox("You have entered some asset details that have not been saved to the Library yet" & Carriage_R_D & "Are you sure that you wish to exit this window now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No) Then
                Exit Sub
            End If
        End If

        ' pass1 is only set when something was added in this session; otherwise it is left
        ' untouched for the caller.
        If (added_item = -1) Then
            If (MsgBox("Would you like to reload the Assets back into Pastoral Care so that the new assets added can be loaded in", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes) Then
                pass1 = -1
            Else
                pass1 = 0
            End If
        End If

        Me.Close()

    End Sub

    Private Sub Library_Asset_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'Removes the form from memory
        Me.Dispose()
    End Sub

    Private Sub Library_Asset_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The two scaling calls go on either side of InitializeComponent, and they must stay in that
    ''' order around it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Library_Asset_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Reset before the loaded guard, so each Load starts with nothing added.
        added_item = 0

        If loaded = -1 Then Exit Sub

        Call LoadHelp(Me)
        Call Change_To_Arial_10_Font(Asset_Category)

        ' Index 0 is Primary and index 1 is Copy. The copy handler treats index 1 as a copy, and
        ' the index itself is saved as the edition.
        Call ComboBuild(Asset_copy, "Primary", 1)
        Call ComboBuild(Asset_copy, "Copy", 2)
        Asset_copy.SelectedIndex = 0

        ' On Shelf (index 0) is the default status. Saving reads the status from this combo's item
        ' data through ComboItemD, not from its index.
        Call ComboBuild(Asset_Status, "On Shelf", 1)
        Call ComboBuild(Asset_Status, "On Loan", 2)
        Call ComboBuild(Asset_Status, "On Hold", 3)
        Call ComboBuild(Asset_Status, "In Repair", 4)
        Call ComboBuild(Asset_Status, "Lost", 5)
        Call ComboBuild(Asset_Status, "Archived", 6)
        Asset_Status.SelectedIndex = 0


        ' Loops from 0 to MaxRowSV inclusive. Each type item holds its name, its id and its
        ' borrowing period; ComboItemD10 reads the id at position 1 and the period at position 2.
        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        For counting As Integer = 0 To MaxRowSV
            Call ComboBuild10(Asset_type, ViewSV("resource", counting), ViewSV("resource_id", counting), ViewSV("borrowing_period", counting))
        Next counting

        ' Each category in the checked list carries its id, which ListItemD reads back when the
        ' link rows are saved.
        OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
        For counting As Integer = 0 To MaxRowSV
            ListBuild(Asset_Category, ViewSV("catagory", counting), ViewSV("catagory_id", counting))
        Next counting

    End Sub

    Private Sub Asset_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_type.SelectedIndexChanged

        ' The index is -1 when a save clears the type; the guard skips the lookup then, and the
        ' loan text is cleared separately.
        If Asset_type.SelectedIndex > -1 Then
            Assett_Loan.Text = ComboItemD10(Asset_type, 2, Asset_type.SelectedIndex)
        End If

    End Sub

    Private Sub Assett_Loan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Assett_Loan.KeyPress
        'prevent letters
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Assett_Loan_TextChanged(sender As Object, e As EventArgs) Handles Assett_Loan.TextChanged

    End Sub

    ''' <summary>
    ''' Also called directly by Btn_Import_Click for each imported row.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        'save asset to the library stuff

        Dim counting As Integer
        Dim savingID As Integer

        Dim textstore As String
        Dim gettingID As Integer

        Try
            ' The checks run only for manual adds. The import checks type, status and loan once up
            ' front and only calls in for rows that have a title.
            If import_assets = 0 Then
                If (Len(Trim(Me.Asset_Title.Text)) = 0) Then
                    MsgBox("Please add a Title description before attempting to add this asset", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                If (Me.Asset_type.SelectedIndex = -1) Then
                    counting = MsgBox("Please choose a Asset Type for this library asset before attempting to add this asset", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                If Len(Trim(Me.Assett_Loan.Text)) = 0 Then
                    counting = MsgBox("Please enter a loan period for this asset before attempting to add this asset", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            'Here we save the information to the library
            OpenSE("Tbl_Library_asset")
            ' savingID is the key shared by the asset row, its category rows, the cloud record and
            ' the duplicate link. When get_unique_id does not return -1, nothing is written.
            If (get_unique_id(savingID, 56) = -1) Then
                AddRowSE()
                RowDataSE("asset_id", savingID)
                RowDataSE("title", Trim(Me.Asset_Title.Text))
                RowDataSE("ISBN", Trim(Me.Assett_ISBN.Text))
                RowDataSE("author", Trim(Me.Asset_author.Text))
                RowDataSE("comment", Trim(Me.Asset_Comment.Text))
                RowDataSE("resource_id", ComboItemD10(Asset_type, 1, Asset_type.SelectedIndex))
                RowDataSE("status", ComboItemD(Asset_Status, -1))
                RowDataSE("loan_days", Trim(Me.Assett_Loan.Text))
                If BarCode.Checked = True Then
                    RowDataSE("Bar_code_print", -1)
                Else
                    RowDataSE("Bar_code_print", 0)
                End If
                ' Saves the copy combo index: 0 for Primary, 1 for Copy.
                RowDataSE("edition", Asset_copy.SelectedIndex)
                RowDataSE("date1", Date_Short_Time(Asset_Date.Value))
                RowDataSE("library_id", library_id)
                RowDataSE("Borrowed_Amount", 0)
                ' The asset row is saved before the category rows that refer to savingID are
                ' added.
                UpdateRowSE()
                SaveSE()

                textstore = ""

                ' Adds one link row per checked category. In cloud mode textstore also collects
                ' their ids joined by "#"; for example, categories 3 and 7 checked give "3#7".
                OpenSE("tbl_library_asset_catagory")
                For counting = 0 To Asset_Category.Items.Count - 1
                    If (Asset_Category.GetItemChecked(counting)) Then
                        AddRowSE()
                        RowDataSE("asset_id", savingID)
                        gettingID = ListItemD(Asset_Category, counting)
                        RowDataSE("catagory_id", gettingID)
                        UpdateRowSE()

                        If Cloud_Active = -1 Then
                            If (Len(textstore) = 0) Then
                                textstore = gettingID
                            Else
                                textstore = textstore & "#" & gettingID
                            End If
                        End If
                    End If
                Next counting
                SaveSE()

                If Cloud_Active = -1 Then
                    ' The fields go in the same order as the local row, starting with the literal
                    ' "1" and ending with the category id list and primary_id, all joined by ☺.
                    ' The bar-code flag is written as -1 or 0, as it is locally.
                    Call Create_Cloud_Library("1" & "☺" & savingID & "☺" & Trim(Me.Asset_Title.Text) & "☺" & Trim(Me.Assett_ISBN.Text) & "☺" & Trim(Me.Asset_author.Text) & "☺" & Trim(Me.Asset_Comment.Text) & "☺" & ComboItemD10(Asset_type, 1, Asset_type.SelectedIndex) & "☺" & ComboItemD(Asset_Status, -1) & "☺" & Trim(Me.Assett_Loan.Text) & "☺" & If(BarCode.Checked, -1, 0) & "☺" & Asset_copy.SelectedIndex & "☺" & Convert_Date_For_Cloud(Asset_Date.Value) & "☺" & library_id & "☺" & textstore & "☺" & primary_id)
                End If

                ' When the asset was added as a copy of an existing one, the two ids are linked.
                If primary_id > 0 Then
                    Call Save_Library_Duplicate(primary_id, savingID)
                End If

            Else
                MsgBox("The Asset could not be added to the Library", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Skipped during import, since the import clears the fields itself before each row.
            If import_assets = 0 Then
                ' textstore is reused to hold the title for the confirmation message, because the
                ' title may be cleared below.
                textstore = Trim(Me.Asset_Title.Text)

                If mask_Author = 0 Then
                    Me.Asset_author.Text = ""
                End If

                If mask_Type = 0 Then
                    ' Setting the index to -1 makes the type handler do nothing, so the loan
                    ' period is cleared here explicitly.
                    Me.Asset_type.SelectedIndex = -1
                    Me.Assett_Loan.Text = ""
                End If

                If mask_comment = 0 Then
                    Me.Asset_Comment.Text = ""
                End If

                If mask_category = 0 Then
                    For counting = 0 To Asset_Category.Items.Count - 1
                        Me.Asset_Category.SetItemChecked(counting, False)
                    Next counting
                End If

                If mask_isbn = 0 Then
                    Me.Assett_ISBN.Text = ""
                End If

                If mask_title = 0 Then
                    Me.Asset_Title.Text = ""
                End If

                ' Always returns to Primary and ignores the mask. Moving from Copy fires the copy
                ' handler at index 0, which resets primary_id to 0, so the next save is not linked
                ' as a duplicate.
                Me.Asset_copy.SelectedIndex = 0

                If mask_status = 0 Then
                    Me.Asset_Status.SelectedIndex = 0
                End If

                MsgBox("The Asset..." & Carriage_R_D & textstore & Carriage_R_D & "Has been added to the Library", MsgBoxStyle.Information, Pc)

                Me.Assett_ISBN.Focus()
            End If
            added_item = -1

        Catch ex As Exception
            ' err is given an empty textstore.
            textstore = ""
            Call err("Library Save Asset", ex, textstore, 0)

        End Try

    End Sub

    ''' <summary>
    ''' The dialog returns the seven mask flags in pass1 to pass7. The button shows the active image
    ''' if any of them is -1.
    ''' </summary>
    Private Sub btn_Mask_Click(sender As Object, e As EventArgs) Handles btn_Mask.Click
        Library_Asset_Add_Mask.ShowDialog()

        mask_Author = pass1
        mask_Type = pass2
        mask_comment = pass3
        mask_category = pass4
        mask_isbn = pass5
        mask_title = pass6
        mask_status = pass7

        If pass1 = -1 Or pass2 = -1 Or pass3 = -1 Or pass4 = -1 Or pass5 = -1 Or pass6 = -1 Or pass7 = -1 Then
            btn_Mask.Image = My.Resources.Mask_Active
        Else
            btn_Mask.Image = My.Resources.Mask_None
        End If
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Library_Asset_Add_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
        Assett_ISBN.Focus()
    End Sub

    Private Sub Asset_copy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_copy.SelectedIndexChanged
        'This will fill the form in with either a copy or edition

        If resetting = -1 Then Exit Sub

        Dim importingData As String
        Dim importingData3 As String
        Dim importingData4 As String
        Dim importingData5 As String
        Dim importingData6 As Integer
        Dim importingData7 As Integer

        Try
            importingData = ""
            importingData3 = ""
            importingData4 = ""
            importingData5 = ""
            ' Cleared on every change, so choosing Primary drops any earlier link to an original.
            primary_id = 0

            'work out if we are duplicating a copy or edition
            If (Me.Asset_copy.SelectedIndex = 1) Then
                pass1 = 0
                pass2 = 0
                pass3 = 0
                pass4 = 0
                ' pass2 is seeded with the remembered auto-fill choice before the dialog opens.
                pass2 = Auto_fill_memory
                pass5 = 0
                pass6 = 0

                Library_Asset_Add_Copy.ShowDialog()

                ' pass6 of -1 means the dialog was cancelled. The combo goes back to Primary with
                ' resetting set, so this handler does not run again.
                If pass6 = -1 Then
                    pass6 = 0
                    resetting = -1
                    Asset_copy.SelectedIndex = 0
                    resetting = 0
                    Exit Sub
                End If

                ' pass3 returns the chosen original's id, and pass2 whether to copy its details
                ' into the form.
                primary_id = pass3
                Auto_fill_memory = pass2

                ' The values Save_Library_Copy_Information leaves in these variables, along with
                ' the category list, fill the form.
                If pass2 = -1 Then
                    'copy information over
                    Call Save_Library_Copy_Information(primary_id, importingData, importingData3, importingData6, importingData4, importingData7, importingData5, Asset_Category)
                    Me.Assett_ISBN.Text = importingData5
                    Me.Asset_Title.Text = importingData
                    Me.Asset_author.Text = importingData3
                    Me.Asset_Comment.Text = importingData4

                    ' The type is matched by id. If no item matches, the type selection stays as
                    ' it was.
                    For counting As Integer = 0 To Asset_type.Items.Count - 1
                        If ComboItemD10(Asset_type, 1, counting) = importingData6 Then
                            Me.Asset_type.SelectedIndex = counting
                            Exit For
                        End If
                    Next counting
                    ' Set after the type is selected, because selecting a type overwrites the loan
                    ' with that type's default period.
                    Me.Assett_Loan.Text = importingData7
                End If
            End If

        Catch ex As Exception
            importingData = ""
            Call err("Library Copy Edition", ex, importingData, 0)

        End Try

    End Sub

    Private Sub Asset_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Status.SelectedIndexChanged

    End Sub

    Private Sub Assett_ISBN_TextChanged(sender As Object, e As EventArgs) Handles Assett_ISBN.TextChanged
        'Enables the review button once the ISBN is long enough to search for.

        Try

            ' More than 9 characters after trimming, such as a 10-digit ISBN, enables the search.
            If Len(Trim(Assett_ISBN.Text)) > 9 Then
                btn_Review.Enabled = True
            Else
                btn_Review.Enabled = False
            End If

        Catch ex As Exception
            btn_Review.Enabled = False
        End Try


    End Sub

    Private Sub btn_Review_Click(sender As Object, e As EventArgs) Handles btn_Review.Click

        Try
            ' Any error from the search is ignored.
            Call Run_Library_Search(Trim(Assett_ISBN.Text))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Btn_Import_Click(sender As Object, e As EventArgs) Handles Btn_Import.Click

        Dim importingData3 As String
        Dim importingData2 As String
        Dim controlling() As Integer
        Dim counting As Integer

        Try
            If Cloud_Active = -1 Then
                MsgBox("Using the import function can load in many records, as a security measure this cannot happen in Cloud Mode and must be done at the Church Office.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            ' Type, status and loan period are checked once here and shared by every imported row,
            ' since btn_Add_Click skips its checks during import.
            If Me.Asset_type.SelectedIndex = -1 Then
                MsgBox("Please select the Asset Type in which all the imported information will be saved under before attempting to import new library information", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            If Me.Asset_Status.SelectedIndex = -1 Then
                MsgBox("Please select the Asset Status in which all the imported information will be saved under before attempting to import new library information", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            ' Val returns 0 for an empty or non-numeric entry, so both are rejected.
            If Val(Trim(Me.Assett_Loan.Text)) = 0 Then
                MsgBox("Please select the Loan Period in which all the imported information will be saved under before attempting to import new library information", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            MsgBox("Please Note: All Library items imported will be saved with the following common information attached:" & Carriage_R_D & "Added Date - Copy - Asset Type - Status - Loan Period - Category", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)

            ' pass1 of -1 from the splash stops the import; pass1 of 0 from Library_Import means
            ' nothing is to be imported.
            Library_Import_Splash.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            Library_Import.ShowDialog()

            If pass1 = 0 Then
                Library_Import.Dispose()
                Exit Sub
            End If

            Call CursorBusy()

            ' Maps each import column to a field code: 1 ISBN, 2 Title, 3 Author, 4 comment, and 0
            ' or less ignored. For example, ids 2, 0, 1 make column 0 the title and column 2 the
            ' ISBN.
            ReDim controlling(Library_Import.Import.Items.Count - 1)

            For counting = 0 To Library_Import.Import.Items.Count - 1
                controlling(counting) = ListItemD(Library_Import.Import, counting)
            Next counting

            import_assets = -1
            For counting = 0 To Library_Import.People.Items.Count - 1

                ' Cleared for every row, checked or not, so one row's values never carry into the
                ' next.
                Assett_ISBN.Text = ""
                Asset_Title.Text = ""
                Asset_author.Text = ""
                Asset_Comment.Text = ""

                If Library_Import.People.GetItemChecked(counting) = True Then
                    'check each part
                    Dim tempData5() As String
                    ' Each row's text is split on "#/#", and column positions line up with
                    ' controlling.
                    tempData5 = Split(ListDesc(Library_Import.People, counting), "#/#")

                    For controlling1 As Integer = 0 To UBound(controlling)
                        If controlling(controlling1) > 0 Then
                            importingData3 = tempData5(controlling1)
                            Select Case controlling(controlling1)
                                Case 1 'ISBN
                                    ' The ISBN is cut to 20 characters, then one leading "[" and
                                    ' one trailing "]" are removed; "[0123456789]" becomes
                                    ' "0123456789".
                                    If Len(importingData3) > 20 Then
                                        importingData3 = importingData3.Substring(0, 20)
                                    End If

                                    If (Len(importingData3) > 0 AndAlso Left1(importingData3, 1) = "[") Then
                                        importingData3 = Right1(importingData3, Len(importingData3) - 1)
                                    End If

                                    If (Len(importingData3) > 0 AndAlso Right1(importingData3, 1) = "]") Then
                                        importingData3 = Left1(importingData3, Len(importingData3) - 1)
                                    End If

                                    Assett_ISBN.Text = importingData3

                                Case 2 'Title

                                    ' Title, author and comment are cut to 80, 60 and 200
                                    ' characters.
                                    If Len(importingData3) > 80 Then
                                        importingData3 = importingData3.Substring(0, 80)
                                    End If

                                    Asset_Title.Text = importingData3

                                Case 3 'Author
                                    If Len(importingData3) > 60 Then
                                        importingData3 = importingData3.Substring(0, 60)
                                    End If

                                    Asset_author.Text = importingData3

                                Case 4 'comment
                                    If Len(importingData3) > 200 Then
                                        importingData3 = importingData3.Substring(0, 200)
                                    End If

                                    Asset_Comment.Text = importingData3

                            End Select

                        End If
                    Next controlling1

                    ' Rows without a title are skipped. Dummy stands in for the event arguments
                    ' when the add handler is called directly.
                    If Len(Asset_Title.Text) > 0 Then
                        Call btn_Add_Click(sender, Dummy)
                    End If
                End If
            Next counting

            ' Reset so that later manual adds are checked and cleared again.
            import_assets = 0

            Assett_ISBN.Text = ""
            Asset_Title.Text = ""
            Asset_author.Text = ""
            Asset_Comment.Text = ""

            Library_Import.Dispose()
            MsgBox("All Library Items selected have now been imported", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            ' Also reset on failure, so the form does not stay in import mode.
            import_assets = 0
            Library_Import.Dispose()
            importingData2 = ""
            Call err("Library Import", ex, importingData2, 0)
        End Try

    End Sub


End Class
