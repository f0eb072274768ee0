''' <summary>
''' Lets the user choose resources, loan statuses, categories, an optional added-date range and a
''' sort order for one library, then turns those choices into SQL filter text. On load, the Assets
''' and Category check lists are filled from two queries limited to the shared library_id, and
''' Status gets six fixed entries. Process writes the shared library_filter (WHERE clause,
''' conditions and ORDER BY) and library_catagory_filter, then closes the form. Cancel sets pass1 to
''' -1 and closes instead. The loaded flag, set once the form has been shown, stops the Load handler
''' from filling the lists a second time.
''' </summary>
Public Class PreFlight_Library_Copies

    Private loaded As Int32

    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged

    End Sub

    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Call LoadHelpKey(e, Me.Tag)

    End Sub

    Sub New()
        MyBase.New()
        ' One scaling call runs before the controls are created and one after, so
        ' InitializeComponent sits between them.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub PreFlight_Library_Catalogue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim err_string As String

        Try


            ' The Shown handler sets loaded to -1, so a later Load leaves the already filled lists
            ' alone.
            If loaded = -1 Then
                Exit Sub
            End If

            Call LoadHelp(Me)
            Call Change_To_Arial_10_Font(Assets)
            Call Change_To_Arial_10_Font(Category)
            Call Change_To_Arial_10_Font(Status)

            Call OpenSV(
                "SELECT * FROM " &
                "[qry_library_resource_load] " &
                "WHERE [library_id]=" & library_id & ";")

            Dim i As Int32 = 0
            Dim end_loop As Int32 = MaxRowSV

            ' Rows are read from index 0 up to and including MaxRowSV. Each row adds a resource
            ' name, and its resource_id is what Process later reads back with ListItemD.
            While i <= end_loop
                Call ListBuild(
                    Assets,
                    ViewSV("resource", i),
                    ViewSV("resource_id", i))
                i = i + 1
            End While

            ' The numbers 1 to 6 are the [status] codes that Process writes into its status
            ' conditions.
            Call ListBuild(Status, "On Shelf", 1)
            Call ListBuild(Status, "On Loan", 2)
            Call ListBuild(Status, "On Hold", 3)
            Call ListBuild(Status, "In Repair", 4)
            Call ListBuild(Status, "Lost", 5)
            Call ListBuild(Status, "Archived", 6)

            Call OpenSV(
                "SELECT * FROM " &
                "[qry_library_catagory_load] " &
                "WHERE [library_id]=" & library_id & ";")

            Dim j As Int32 = 0
            Dim next_loop As Int32 = MaxRowSV

            While j <= next_loop
                Call ListBuild(
                    Category,
                    ViewSV("catagory", j),
                    ViewSV("catagory_id", j))
                j = j + 1
            End While


        Catch ex As Exception
            err_string = ""
            Call err("Library Preflight Copies Filters", ex, err_string, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' Process closes without setting pass1, so -1 here is what marks the form as cancelled.
        pass1 = -1
        Close()

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        Dim err_string As String

        Try

            ' Both shared filters are cleared first, so an exception before they are rebuilt
            ' leaves them empty instead of holding a previous run's text.
            library_catagory_filter = ""
            library_filter = ""

            Dim filter1 As String
            Dim filter2 As String
            Dim filter_control As String
            Dim counter As Int32


            filter1 = ""
            counter = 0

            ' Checked assets are ORed inside one bracket, and counter = -1 marks that bracket as
            ' still open. For example, ids 3 and 7 give "([resource_id]=3 OR [resource_id]=7".
            For i = 0 To Assets.Items.Count - 1

                If Assets.GetItemChecked(i) = True Then
                    If Len(filter1) = 0 Then
                        filter1 = filter1 & "([resource_id]=" & ListItemD(Assets, i)
                        counter = -1
                    Else
                        filter1 = filter1 & " OR [resource_id]=" & ListItemD(Assets, i)
                    End If
                End If
            Next

            If counter = -1 Then
                filter1 = filter1 & ")"
                counter = 0
            End If

            ' Statuses form their own bracket, which is joined to an earlier asset group with AND.
            ' With assets 3 and 7 plus On Loan checked, filter1 becomes "([resource_id]=3 OR
            ' [resource_id]=7) AND ([status]=2)".
            For i = 0 To Status.Items.Count - 1

                If Status.GetItemChecked(i) = True Then
                    If Len(filter1) = 0 Then
                        filter1 = filter1 & "([status]=" & ListItemD(Status, i)
                        counter = -1
                    ElseIf counter = 0 Then
                        filter1 = filter1 & " AND ("
                        counter = -1
                        filter1 = filter1 & "[status]=" & ListItemD(Status, i)
                    Else
                        filter1 = filter1 & " OR [status]=" & ListItemD(Status, i)
                    End If
                End If

            Next

            If counter = -1 Then
                filter1 = filter1 & ")"
                counter = 0
            End If

            filter2 = ""
            counter = 0

            ' Categories go into filter2, which becomes library_catagory_filter and is never added
            ' to library_filter.
            For i = 0 To Category.Items.Count - 1

                If Category.GetItemChecked(i) = True Then
                    If Len(filter2) = 0 Then
                        filter2 = filter2 & "([catagory_id]=" & ListItemD(Category, i)
                        counter = -1
                    ElseIf counter = 0 Then
                        filter2 = filter2 & " AND ("
                        counter = -1
                        filter2 = filter2 & "[catagory_id]=" & ListItemD(Category, i)
                    Else
                        filter2 = filter2 & " OR [catagory_id]=" & ListItemD(Category, i)
                    End If
                End If
            Next

            If counter = -1 Then
                filter2 = filter2 & ")"
                counter = 0
            End If

            If Len(filter2) > 0 Then
                library_catagory_filter = filter2
            End If


            ' The date range applies only while added_date is checked. Both values pass through
            ' Fix_actual_Dates and are wrapped in # delimiters as inclusive bounds on [date1].
            If added_date.Checked = True Then
                Dim AddedLower As String
                Dim AddedHigher As String
                AddedLower = CStr(Added_Lower.Value)
                AddedHigher = CStr(Added_To.Value)
                Call Fix_actual_Dates(AddedLower, AddedHigher)

                If Len(filter1) = 0 Then
                    filter1 = filter1 & " ([date1] >=" & "#" & AddedLower & "#" & " AND [date1] <= #" & AddedHigher & "#) "
                Else
                    filter1 = filter1 & " AND ([date1] >=" & "#" & AddedLower & "#" & " AND [date1] <= #" & AddedHigher & "#) "
                End If
            End If

            ' With library_id 5 and the example above, library_filter becomes " Where
            ' ([library_id]=5) AND ([resource_id]=3 OR [resource_id]=7) AND ([status]=2)". If
            ' nothing is chosen, only the library condition is kept.
            filter_control = " Where ([library_id]=" & library_id & ")"

            If Len(filter1) > 0 Then
                library_filter = filter_control & " AND " & filter1
            Else
                library_filter = filter_control
            End If

            Dim sort_string As String

            sort_string = ""

            ' O_ID sorts by [asset_id] and O_Title sorts by [title]. If neither is checked, no
            ' ORDER BY is added.
            If O_ID.Checked = True Then
                sort_string = sort_string & " ORDER BY [asset_id]"
            End If
            If O_Title.Checked = True Then
                sort_string = sort_string & " ORDER BY [title]"
            End If


            library_filter = library_filter & sort_string

            ' Close is inside the Try, so an exception goes to err and leaves the form open.
            Close()

        Catch ex As Exception
            err_string = ""
            Call err("Library Preflight Copies Create Filters", ex, err_string, 0)
        End Try

    End Sub

    Private Sub added_date_CheckedChanged(sender As Object, e As EventArgs) Handles added_date.CheckedChanged
        ' The panel's enabled state follows the checkbox, matching the condition Process uses for
        ' the date range.
        If added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This runs after the first Load, so the guard in the Load handler only takes effect from
        ' then on.
        loaded = -1
    End Sub
End Class
