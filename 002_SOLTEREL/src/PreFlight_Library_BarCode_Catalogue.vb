''' <summary>
''' Collects the options for a barcode catalogue run and turns them into shared SQL fragments and
''' flags. Load fills four checked lists: assets and categories come from library queries, while
''' status codes and report fields are fixed numbered entries. Process reads the checks into
''' library_filter (a WHERE clause plus any ORDER BY) and library_catagory_filter, sets pass4 to
''' pass12 for included fields and pass14 for barcode tags, then closes the form. Cancel sets pass1
''' to -1 instead. A separate button clears this library's barcode print tags after confirmation.
''' </summary>
Public Class PreFlight_Library_BarCode_Catalogue
    ''' <summary>
    ''' Starts at 0 and is set to -1 in Shown, so Load fills the lists only before the form has
    ''' first been shown and never adds duplicate entries.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged

    End Sub
    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses are handed to the help setup together with the form's Tag, which also
        ' identifies the form for the Help button.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The scaling mode is set before the designer creates the controls, and the rescale is applied
    ''' after them, so the two scaling calls must stay around InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub PreFlight_Library_Catalogue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'open status and category filters
        Dim fv As String

        Try
            If loaded = -1 Then
                Exit Sub
            End If

            Call Loadhelp(Me)

            Change_To_Arial_10_Font(Assets)
            Change_To_Arial_10_Font(Status)
            Change_To_Arial_10_Font(Category)
            Change_To_Arial_10_Font(Fields_Include)

            ' Each asset entry shows the resource name and stores its resource_id, which ListItemD
            ' reads back in Process. MaxRowSV is the last row index, so the loop includes it.
            OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
            For i = 0 To MaxRowSV
                ListBuild(Assets, ViewSV("resource", i), ViewSV("resource_id", i))
            Next
            ' These numbers are written directly into the filter as [status]= values, so a label
            ' must keep its code.
            ListBuild(Status, "On Shelf", 1)
            ListBuild(Status, "On Loan", 2)
            ListBuild(Status, "On Hold", 3)
            ListBuild(Status, "In Repair", 4)
            ListBuild(Status, "Lost", 5)
            ListBuild(Status, "Archived", 6)

            OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
            For i = 0 To MaxRowSV
                ListBuild(Category, ViewSV("catagory", i), ViewSV("catagory_id", i))
            Next

            ' Numbers 1 to 9 map in order onto pass4 to pass12 in Process.
            ListBuild(Fields_Include, "ISBN", 1)
            ListBuild(Fields_Include, "Author", 2)
            ListBuild(Fields_Include, "Asset Type", 3)
            ListBuild(Fields_Include, "Category", 4)
            ListBuild(Fields_Include, "Added Date", 5)
            ListBuild(Fields_Include, "Comment", 6)
            ListBuild(Fields_Include, "Status", 7)
            ListBuild(Fields_Include, "Loan Period", 8)
            ListBuild(Fields_Include, "Copy Type", 9)

        Catch ex As Exception
            fv = ""
            Call err("Library Preflight Barcode Catalogue Filters", ex, fv, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Process never changes pass1, so only Cancel sets it to -1.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' For example, with library_id 5, assets 3 and 7 ticked, status 2 ticked and Primary checked,
    ''' library_filter becomes " Where ([library_id]=5) AND ([resource_id]=3 OR [resource_id]=7) AND
    ''' ([status]=2) AND ([edition]=0) ".
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        Dim filter0 As String 'asset type and status and copy_type
        Dim ok As Integer
        Dim filter1 As String 'category
        Dim filter3 As String 'basic library filter
        Dim filter4 As String 'order by
        Dim fv As String

        Try

            ' Both globals are cleared first, so choices from an earlier run cannot leak into this
            ' one.
            library_catagory_filter = ""
            library_filter = ""

            filter0 = ""

            ok = 0


            ' ok = -1 marks an open parenthesis group. The group is closed once the loop finishes,
            ' so the ticked values are OR-joined inside one bracket.
            For i = 0 To (Assets.Items.Count - 1)
                If Assets.GetItemChecked(i) = True Then
                    If Len(filter0) = 0 Then
                        filter0 = filter0 & "([resource_id]=" & ListItemD(Assets, i)
                        ok = -1
                    Else
                        filter0 = filter0 & " OR [resource_id]=" & ListItemD(Assets, i)
                    End If
                End If
            Next
            If ok = -1 Then
                filter0 = filter0 & ")"
                ok = 0
            End If

            ' A status group either opens the filter or, after a closed asset group (ok = 0), is
            ' joined to it with AND. Further statuses are OR-joined inside it.
            For i = 0 To (Status.Items.Count - 1)
                If Status.GetItemChecked(i) = True Then
                    If Len(filter0) = 0 Then
                        filter0 = filter0 & "([status]=" & ListItemD(Status, i)
                        ok = -1
                    ElseIf ok = 0 Then
                        filter0 = filter0 & " AND ("
                        ok = -1
                        filter0 = filter0 & "[status]=" & ListItemD(Status, i)
                    Else
                        filter0 = filter0 & " OR [status]=" & ListItemD(Status, i)
                    End If
                End If
            Next
            If ok = -1 Then
                filter0 = filter0 & ")"
                ok = 0
            End If
            ' Each edition option adds its own AND-joined condition, or starts the filter if
            ' nothing came before it.
            If Primary.Checked = True Then
                If Len(filter0) = 0 Then
                    filter0 = filter0 & "([edition]=0) "
                Else
                    filter0 = filter0 & " AND ([edition]=0) "
                End If
            End If
            If Copy.Checked = True Then
                If Len(filter0) = 0 Then
                    filter0 = filter0 & "([edition]=1) "
                Else
                    filter0 = filter0 & " AND ([edition]=1) "
                End If
            End If

            '---cataogue filter---------------------
            filter1 = ""

            ok = 0
            ' Categories build their own bracketed OR group in filter1. It is stored apart from
            ' library_filter rather than merged into it.
            For i = 0 To (Category.Items.Count - 1)
                If Category.GetItemChecked(i) = True Then
                    If Len(filter1) = 0 Then
                        filter1 = filter1 & "([catagory_id]=" & ListItemD(Category, i)
                        ok = -1
                    ElseIf ok = 0 Then
                        filter1 = filter1 & " AND ("
                        ok = -1
                        filter1 = filter1 & "[catagory_id]=" & ListItemD(Category, i)
                    Else
                        filter1 = filter1 & " OR [catagory_id]=" & ListItemD(Category, i)
                    End If
                End If
            Next
            If ok = -1 Then
                filter1 = filter1 & ")"
                ok = 0
            End If

            'now add the catagory to the global filter
            If Len(filter1) > 0 Then
                ' When no category is ticked, the global keeps the empty value set at the start.
                library_catagory_filter = filter1
            End If

            '----------added date---------------------
            If added_date.Checked = True Then
                Dim a As String
                Dim b As String

                ' The picker values become strings and go through Fix_actual_Dates before being
                ' wrapped in # date delimiters. The range includes both ends.
                a = Added_Lower.Value 'lowest
                b = Added_To.Value 'highest
                Call Fix_actual_Dates(a, b)

                If Len(filter0) = 0 Then
                    filter0 = filter0 & " ([date1] >=#" & a & "# AND [date1] <= #" & b & "#) "
                Else
                    filter0 = filter0 & " AND ([date1] >=#" & a & "# AND [date1] <= #" & b & "#) "
                End If
            End If

            '----------add global library filter---------------------
            filter3 = " Where ([library_id]=" & library_id & ")"
            ' The library_id condition is always present, so an empty filter0 still limits rows to
            ' the current library.
            If Len(filter0) > 0 Then
                library_filter = filter3 & " AND " & filter0
            Else
                library_filter = filter3
            End If

            '---------then the order filter-------------------- 
            filter4 = ""

            ' Each checked order option appends a complete ORDER BY clause. With none checked, no
            ' ordering is added.
            If O_ID.Checked = True Then
                filter4 = filter4 & " ORDER BY [asset_id]"
            End If
            If O_ISBN.Checked = True Then
                filter4 = filter4 & " ORDER BY [ISBN]"
            End If
            If O_Type.Checked = True Then
                filter4 = filter4 & " ORDER BY [position1]"
            End If
            If O_Status.Checked = True Then
                filter4 = filter4 & " ORDER BY [status]"
            End If
            If O_Title.Checked = True Then
                filter4 = filter4 & " ORDER BY [title]"
            End If
            If O_Author.Checked = True Then
                filter4 = filter4 & " ORDER BY [author]"
            End If
            If O_added.Checked = True Then
                filter4 = filter4 & " ORDER BY [date1]"
            End If


            library_filter = library_filter & filter4

            ' All field flags are reset first, so only fields ticked now end up as -1.
            pass4 = 0
            pass5 = 0
            pass6 = 0
            pass7 = 0
            pass8 = 0
            pass9 = 0
            pass10 = 0
            pass11 = 0
            pass12 = 0

            For i = 0 To (Fields_Include.Items.Count - 1)
                If Fields_Include.GetItemChecked(i) = True Then
                    ' The stored number of the ticked entry, not its position in the list, picks
                    ' the flag.
                    Select Case ListItemD(Fields_Include, i)
                        Case 1
                            pass4 = -1
                        Case 2
                            pass5 = -1
                        Case 3
                            pass6 = -1
                        Case 4
                            pass7 = -1
                        Case 5
                            pass8 = -1
                        Case 6
                            pass9 = -1
                        Case 7
                            pass10 = -1
                        Case 8
                            pass11 = -1
                        Case 9
                            pass12 = -1
                    End Select
                End If
            Next

            If Barcode_tag.Checked = True Then
                pass14 = -1
            Else
                pass14 = 0
            End If

            ' Close is reached only when every step succeeds. On an exception the error is
            ' reported and the form stays open.
            Me.Close()
        Catch ex As Exception
            fv = ""
            Call err("Library Preflight BarCode Catalogue Create Filters", ex, fv, 0)
        End Try
    End Sub

    Private Sub added_date_CheckedChanged(sender As Object, e As EventArgs) Handles added_date.CheckedChanged
        ' The date pickers can be used only while the added-date filter is on.
        If added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Blocks any later Load from rebuilding the lists.
        loaded = -1
    End Sub

    Private Sub btn_Reset_tag_Click(sender As Object, e As EventArgs) Handles btn_Reset_tag.Click
        Dim ans As Integer
        Dim fv As String

        Try

        ans = MsgBox("Please confirm that you wish to remove all assets tagged for 'Barcode Print'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
        ' 7 is the No result of a Yes/No message box, so declining leaves every tag unchanged.
        If ans = 7 Then
            Exit Sub
        End If
        ' Only this library's tagged rows (Add saves the tag as -1, Edit as 1) are opened. Their tag
        ' is cleared; the assets stay.
        OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [library_id]=" & library_id & " AND [Bar_Code_print]<>0;")
        ' Every opened row is set to 0 first, and SaveSE then commits all the changes at once.
        ' With no tagged rows, nothing is edited before the save.
        For row As Integer = 0 To MaxRowSE
            EditSE("Bar_Code_print", row, 0)
        Next
        SaveSE()
        ans = MsgBox("All tags have now been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            fv = ""
            Call err("Library Preflight BarCode Catalogue Reset Tags", ex, fv, 0)
        End Try
    End Sub
End Class
