' Collects filter choices for a library statistics report and passes them back through shared
' variables rather than a return value. On load it fills three checked lists: resources and
' categories from queries scoped to library_id, plus a fixed set of six status codes. Process
' turns the checked items and an optional date range into a WHERE clause in library_filter, a
' separate category clause in library_catagory_filter, a combine flag in pass3 and an optional
' ORDER BY, then closes the form. Cancel sets pass1 to -1 instead, and Shown sets loaded so that a
' repeated Load does nothing.
Imports Microsoft.VisualBasic
Public Class PreFlight_Library_Stats


    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1; Load checks it so the lists are
    ''' filled only once and never get duplicate items.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged


    End Sub


    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub
    Public Sub New()

        '**** CALL THIS ****
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        '*** PUT ALL INITIAL INSTRUCTIONS BELOW DO NOT CHANGE ANYTHING ABOVE ****
        Scale_Mode_Rescale_Set(Me)

        '*** PUT ALL EXTRA INSTRUCTIONS BELOW

    End Sub

    Private Sub PreFlight_Library_Catalogue_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim message As String

        Try
            If loaded = -1 Then
                Exit Sub
            End If
            LoadHelp(Me)
            Change_To_Arial_10_Font(Assets)
            Change_To_Arial_10_Font(Category)
            Change_To_Arial_10_Font(Status)
            ' library_id is joined straight into the SQL text, and each returned row's display
            ' text and id are handed to ListBuild; btn_Process later reads the ids back with
            ' ListItemD.
            OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
            ' MaxRowSV is used as the last row index, so the loop runs inclusively from row 0 to
            ' it.
            For a = 0 To MaxRowSV
                ListBuild(Assets, ViewSV("resource", a), ViewSV("resource_id", a))
            Next
            OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
            For a = 0 To MaxRowSV
                ListBuild(Category, ViewSV("catagory", a), ViewSV("catagory_id", a))
            Next
            ' Status codes 1 to 6 are fixed here rather than read from the database, and
            ' btn_Process filters [status] on exactly these numbers.
            ListBuild(Status, "On Shelf", 1)
            ListBuild(Status, "On Loan", 2)
            ListBuild(Status, "On Hold", 3)
            ListBuild(Status, "In Repair", 4)
            ListBuild(Status, "Lost", 5)
            ListBuild(Status, "Archived", 6)

        Catch ex As Exception
            message = ""
            err("Library Preflight Stats Filters", ex, message, 0)
        End Try

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim r_filter As String
        Dim count As Integer
        Dim filter_fix As String

        Dim status_filter As String
        Dim cat_filter As String
        Dim end_filter As String
        Dim end_sort As String
        Dim date_part As String
        Dim from_date1 As String
        Dim to_date2 As String

        Dim message As String


        Try

            ' The shared filters are cleared first so that values from an earlier run don't
            ' survive when nothing is selected this time.
            library_catagory_filter = ""
            library_filter = ""
            r_filter = ""
            count = 0

            ' Checked resources are ORed inside one parenthesis, so checking ids 3 and 7 gives
            ' "([resource_id]=3 OR [resource_id]=7)"; count=-1 marks that a parenthesis is open
            ' and must be closed after the loop.
            For a = 0 To Assets.Items.Count - 1
                If Assets.GetItemChecked(a) = True Then
                    If Len(r_filter) = 0 Then
                        r_filter = r_filter & "([resource_id]=" & ListItemD(Assets, a)
                        count = -1
                    Else
                        r_filter = r_filter & " OR [resource_id]=" & ListItemD(Assets, a)
                    End If
                End If
            Next

            If count = -1 Then
                r_filter = r_filter & ")"
                count = 0
            End If

            ' The status group is joined to the resource group with AND, so resource 3 plus
            ' statuses 1 and 2 gives "([resource_id]=3) AND ([status]=1 OR [status]=2)"; if no
            ' resource is checked, the status group starts the string.
            For a = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(a) = True Then
                    If Len(r_filter) = 0 Then
                        r_filter = r_filter & "([status]=" & ListItemD(Status, a)
                        count = -1
                    ElseIf count = 0 Then
                        r_filter = r_filter & " AND ("
                        count = -1
                        r_filter = r_filter & "[status]=" & ListItemD(Status, a)
                    Else
                        r_filter = r_filter & " OR [status]=" & ListItemD(Status, a)
                    End If
                End If
            Next

            If count = -1 Then
                r_filter = r_filter & ")"
                count = 0
            End If
            status_filter = r_filter


            cat_filter = ""
            count = 0

            ' Categories are built in their own string and go to library_catagory_filter, not into
            ' library_filter; when nothing is checked, that shared value stays empty.
            For a = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(a) = True Then
                    If Len(cat_filter) = 0 Then
                        cat_filter = cat_filter & "([catagory_id]=" & ListItemD(Category, a)
                        count = -1
                    ElseIf count = 0 Then
                        cat_filter = cat_filter & " AND ("
                        count = -1
                        cat_filter = cat_filter & "[catagory_id]=" & ListItemD(Category, a)
                    Else
                        cat_filter = cat_filter & " OR [catagory_id]=" & ListItemD(Category, a)
                    End If
                End If
            Next

            If count = -1 Then
                cat_filter = cat_filter & ")"
                count = 0
            End If
            If Len(cat_filter) > 0 Then
                library_catagory_filter = cat_filter
            End If


            ' The range goes between # delimiters using the strings as left after
            ' Fix_actual_Dates, and it is ANDed onto any resource or status conditions.
            If added_date.Checked = True Then
                from_date1 = CStr(Added_Lower.Value)
                to_date2 = CStr(Added_To.Value)

                Fix_actual_Dates(from_date1, to_date2)
                If Len(r_filter) = 0 Then
                    r_filter = r_filter & " ([date1] >=#" & from_date1 & "# AND [date1] <= #" & to_date2 & "#) "
                Else
                    r_filter = r_filter & " AND ([date1] >=#" & from_date1 & "# AND [date1] <= #" & to_date2 & "#) "
                End If
            End If

            ' The library restriction is always present, so library 5 with resource 3 gives "
            ' Where ([library_id]=5) AND ([resource_id]=3)".
            filter_fix = " Where ([library_id]=" & library_id & ")"
            If Len(r_filter) > 0 Then
                library_filter = filter_fix & " AND " & r_filter
            Else
                library_filter = filter_fix
            End If

            ' Combining sets pass3 to -1 for the caller and keeps only rows whose [edition] is 0.
            If asset_stats_combine.Checked = True Then
                pass3 = -1
                library_filter = library_filter & " AND ([edition]=0) "
            Else
                pass3 = 0
            End If

            ' The sort is appended last so that it follows every WHERE condition.
            end_sort = ""
            If O_ID.Checked = True Then
                end_sort = end_sort & " ORDER BY [asset_id]"
            End If
            If O_Title.Checked = True Then
                end_sort = end_sort & " ORDER BY [title]"
            End If
            library_filter = library_filter & end_sort

            Me.Close()

        Catch ex As Exception
            message = ""
            err("Library Preflight Stats Create Filters", ex, message, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Shown fires after the first Load, so from here on any further Load exits early.
    ''' </summary>
    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub added_date_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Borrowed_panel_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' The date pickers can only be used while the date checkbox is ticked.
    ''' </summary>
    Private Sub added_date_CheckedChanged_1(sender As Object, e As EventArgs) Handles added_date.CheckedChanged
        If added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub
End Class
