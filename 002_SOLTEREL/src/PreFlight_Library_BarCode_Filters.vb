''' <summary>
''' Collects filter choices for a library's barcode print run and turns them into SQL text. Loading
''' fills the Assets, Status and Category checklists, with Assets and Category read from queries
''' scoped to library_id. Process then reads the checks into library_filter and
''' library_catagory_filter, sets pass14 from the Barcode tag box and closes the form, while Cancel
''' only sets pass1 to -1 before closing. The loaded field, set once the form is shown, stops the
''' lists being built a second time. A separate button clears the Bar_Code_print tag on this
''' library's tagged assets.
''' </summary>
Public Class PreFlight_Library_BarCode_Filters

    Private loaded As Integer

    Private Sub Category_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Category.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Pressing a key passes the key event and the form's Tag to Help_Setup, so help opens for this
    ''' form's own topic.
    ''' </summary>
    Private Sub PreFlight_Library_Catalogue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown ' Checks for Help File Key 
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' One scaling call runs before the designer builds the controls and another runs after
        ' they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub PreFlight_Library_Catalogue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim description As String

        Try
            ' Once the Shown handler has set loaded to -1, this returns early, so the checklists
            ' are never filled again with duplicate entries.
            If loaded = -1 Then Exit Sub
            Help_Setup.LoadHelp(Me)

            Common_Scaling.Change_To_Arial_10_Font(Assets)
            Common_Scaling.Change_To_Arial_10_Font(Category)
            Common_Scaling.Change_To_Arial_10_Font(Status)


            ' Rows 0 through MaxRowSV are read, and each resource name is added together with its
            ' resource_id.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")

            For i = 0 To MaxRowSV
                Call CommonClass.ListBuild(Assets, DB_Family_View_Single.ViewSV("resource", i), DB_Family_View_Single.ViewSV("resource_id", i))
            Next

            ' The status ids 1 to 6 are fixed here, and Process writes them into [status]=
            ' comparisons.
            Call CommonClass.ListBuild(Status, "On Shelf", 1)
            Call CommonClass.ListBuild(Status, "On Loan", 2)
            Call CommonClass.ListBuild(Status, "On Hold", 3)
            Call CommonClass.ListBuild(Status, "In Repair", 4)
            Call CommonClass.ListBuild(Status, "Lost", 5)
            Call CommonClass.ListBuild(Status, "Archived", 6)

            Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")

            For i = 0 To MaxRowSV
                Call CommonClass.ListBuild(Category, DB_Family_View_Single.ViewSV("catagory", i), DB_Family_View_Single.ViewSV("catagory_id", i))
            Next

        Catch ex As Exception
            ' Any failure while loading is passed to err with an empty description and 0, and the
            ' lists may stay partly filled.
            description = ""
            err("Library Preflight BarCode Filters", ex, description, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Cancel sets pass1 to -1, while Process leaves pass1 unchanged.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim asset_filter, catagory_filter, lib_filter As String
        Dim StartFound As Integer
        Dim Added_Lower_Fix, Added_To_Fix, description As String

        Try

            ' ==================================================
            ' Setup Standard SQL Filters
            ' ==================================================

            library_catagory_filter = ""
            library_filter = ""
            asset_filter = ""
            StartFound = 0

            ' Checked Assets items are joined with OR inside one bracket. If ListItemD gives 3 and
            ' 7, asset_filter becomes "([resource_id]=3 OR [resource_id]=7", and the bracket is
            ' closed below. StartFound = -1 marks a bracket that is still open.
            For i = 0 To Assets.Items.Count - 1
                If Assets.GetItemChecked(i) = True Then
                    If Len(asset_filter) = 0 Then

                        asset_filter = asset_filter & "([resource_id]=" & CommonClass.ListItemD(Assets, i)
                        StartFound = -1
                    Else
                        asset_filter = asset_filter & " OR [resource_id]=" & CommonClass.ListItemD(Assets, i)
                    End If
                End If
            Next

            If StartFound = -1 Then
                asset_filter = asset_filter & ")"
                StartFound = 0
            End If

            ' Statuses form a second bracketed group. When assets already produced text, the group
            ' opens with " AND (", so resource 3 and status 1 give "([resource_id]=3) AND
            ' ([status]=1)". With no asset checked, the group starts the string itself.
            For i = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(i) = True Then
                    If Len(asset_filter) = 0 Then
                        asset_filter = asset_filter & "([status]=" & CommonClass.ListItemD(Status, i)
                        StartFound = -1
                    Else
                        If StartFound = 0 Then
                            asset_filter = asset_filter & " AND ("
                            StartFound = -1
                            asset_filter = asset_filter & "[status]=" & CommonClass.ListItemD(Status, i)
                        Else
                            asset_filter = asset_filter & " OR [status]=" & CommonClass.ListItemD(Status, i)
                        End If
                    End If
                End If
            Next

            If StartFound = -1 Then
                asset_filter = asset_filter & ")"
                StartFound = 0
            End If


            ' Each edition checkbox adds its own condition, joined with AND when text already
            ' exists. Primary tests [edition]=0 and Copy tests [edition]=1.
            If Primary.Checked = True Then
                If Len(asset_filter) = 0 Then
                    asset_filter = asset_filter + "([edition]=0) "
                Else
                    asset_filter = asset_filter + " AND ([edition]=0) "
                End If
            End If

            If Copy.Checked = True Then
                If Len(asset_filter) = 0 Then
                    asset_filter = asset_filter + "([edition]=1) "
                Else
                    asset_filter = asset_filter + " AND ([edition]=1) "
                End If
            End If

            ' Categories are built apart from asset_filter and stored only in
            ' library_catagory_filter. If no category is checked, that variable keeps the value it
            ' was cleared to at the start.
            catagory_filter = ""
            StartFound = 0
            For i = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(i) = True Then
                    If Len(catagory_filter) = 0 Then
                        catagory_filter = catagory_filter & "([catagory_id]=" & CommonClass.ListItemD(Category, i)
                        StartFound = -1
                    Else
                        If StartFound = 0 Then
                            catagory_filter = catagory_filter & " AND ("
                            StartFound = -1
                            catagory_filter = catagory_filter & "[catagory_id]=" & CommonClass.ListItemD(Category, i)
                        Else
                            catagory_filter = catagory_filter & " OR [catagory_id]=" & CommonClass.ListItemD(Category, i)
                        End If
                    End If
                End If
            Next

            If StartFound = -1 Then
                catagory_filter = catagory_filter & ")"
                StartFound = 0
            End If

            If Len(catagory_filter) > 0 Then
                library_catagory_filter = catagory_filter
            End If

            ' ******************************************* Added Dates Filter
            If added_date.Checked = True Then
                ' Both picker values become strings and go through Common_Dates.Fix_actual_Dates
                ' before being placed between # delimiters, the date literal form used in Access
                ' SQL.
                Added_Lower_Fix = Me.Added_Lower.Value
                Added_To_Fix = Me.Added_To.Value
                Common_Dates.Fix_actual_Dates(Added_Lower_Fix, Added_To_Fix)


                If Len(asset_filter) = 0 Then
                    asset_filter = asset_filter + " ([date1] >=#" & Added_Lower_Fix & "# AND [date1] <= #" & Added_To_Fix & "#) "
                Else
                    asset_filter = asset_filter + " AND ([date1] >=#" & Added_Lower_Fix & "# AND [date1] <= #" & Added_To_Fix & "#) "
                End If

            End If
            ' ******************************************* End of Added Dates Filter


            lib_filter = " Where ([library_id]=" & library_id & ")"

            ' The library condition always comes first. With library_id 5 and status 2 checked,
            ' library_filter becomes " Where ([library_id]=5) AND ([status]=2)", so it carries its
            ' own Where keyword.
            If Len(asset_filter) > 0 Then
                library_filter = lib_filter & " AND " & asset_filter
            Else
                library_filter = lib_filter
            End If

            If Barcode_tag.Checked = True Then
                ' pass14 is -1 when the barcode tag box is checked and 0 otherwise.
                pass14 = -1
            Else
                pass14 = 0
            End If


            ' The sort clause is appended last, so anything added to library_filter afterwards
            ' would follow ORDER BY.
            library_filter = library_filter & " ORDER BY [title]"

            Me.Close()
        Catch ex As Exception
            description = ""
            ' On an error the form stays open, and library_filter may hold a partly built clause.
            err("Library Preflight Barcode Create Filters", ex, description, 0)
        End Try
    End Sub

    Private Sub added_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles added_date.CheckedChanged
        ' The date panel can only be edited while its checkbox is ticked, and Process ignores the
        ' dates when the box is unticked.
        If added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting loaded here arms the guard at the top of the Load handler.
        loaded = -1
    End Sub

    Private Sub btn_Reset_tag_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Reset_tag.Click
        Dim ans As Integer
        ' Errors do not stop this handler, so each later step checks Err().Number and is skipped
        ' after the first failure.
        On Error Resume Next

        ans = MsgBox("Please confirm that you wish to remove all assets " & "tagged for " & Chr(39) & "Barcode Print" & Chr(39), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If ans = vbNo Then Exit Sub

        ' Only this library's tagged rows (Add saves the tag as -1, Edit as 1) are selected. Their tag is cleared; the assets stay.
        Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [library_id]=" & library_id & " AND [Bar_Code_print]<>0;")

        If Microsoft.VisualBasic.Information.Err().Number = 0 Then
            ' Every selected row has its tag set to 0, and the changes are saved only if no step
            ' before the save has failed.
            For row As Integer = 0 To Startup_Shutdown.MaxRowSE
                Call DB_Family_Edit_Single.EditSE("Bar_Code_print", row, 0)
            Next
        End If
        If Microsoft.VisualBasic.Information.Err().Number = 0 Then Call DB_Family_Edit_Single.SaveSE()
        If Microsoft.VisualBasic.Information.Err().Number <> 0 Then
            ' Any failure in opening, editing or saving is reported with the error's description,
            ' and the success message is not shown.
            MsgBox("The tags could not be removed: " & Microsoft.VisualBasic.Information.Err().Description, MsgBoxStyle.Exclamation, Pc)
            Exit Sub
        End If

        ans = MsgBox("All tags have now been removed", MsgBoxStyle.Information, Pc)
    End Sub

End Class
