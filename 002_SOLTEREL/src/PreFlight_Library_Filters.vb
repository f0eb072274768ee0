''' <summary>
''' Collects a user's filter choices for a library catalogue and turns them into SQL text held in
''' shared variables. On load it fills checked lists of resources and categories from queries scoped
''' to the current library_id, plus a fixed list of six status codes. Process builds library_filter
''' as a WHERE clause that is always restricted to library_id, ANDing ORed groups of resource and
''' status ids with edition and added-date conditions, then appends an ORDER BY. Checked categories
''' go separately into library_catagory_filter. Cancel instead sets pass1 to -1, and both buttons
''' close the form.
''' </summary>
Public Class PreFlight_Library_Filters
    ''' <summary>
    ''' Set to -1 once the form has been shown, so the Load handler's guard stops the lists from
    ''' being filled a second time.
    ''' </summary>
    Private loaded As Integer

    Private Sub Category_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Category.SelectedIndexChanged

    End Sub
    Private Sub PreFlight_Library_Catalogue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes the form's Tag, which identifies its help topic, along with the key event.
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub PreFlight_Library_Catalogue_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim index As Integer
        Try
            ' Skips all list filling once Shown has run, which prevents duplicate entries in the
            ' lists.
            If loaded = -1 Then Exit Sub
            Call LoadHelp(Me)
            Call Change_To_Arial_10_Font(Assets)
            Call Change_To_Arial_10_Font(Category)
            Call Change_To_Arial_10_Font(Status)

            ' Each resource row adds its name as display text and its resource_id as the value
            ' that Process later reads through ListItemD.
            OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
            For index = 0 To MaxRowSV
                ListBuild(Assets, ViewSV("resource", index), ViewSV("resource_id", index))
            Next
            ' The status values 1 to 6 are hard coded here and are emitted directly as [status]=
            ' values in the filter.
            ListBuild(Status, "On Shelf", 1)
            ListBuild(Status, "On Loan", 2)
            ListBuild(Status, "On Hold", 3)
            ListBuild(Status, "In Repair", 4)
            ListBuild(Status, "Lost", 5)
            ListBuild(Status, "Archived", 6)

            OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
            For index = 0 To MaxRowSV
                ListBuild(Category, ViewSV("catagory", index), ViewSV("catagory_id", index))
            Next

        Catch ex As Exception
            Dim intstring As String = ""
            ' Any failure is reported through err with an empty string and 0, and the lists may
            ' then be only partly filled.
            Call err("Library Preflight Filters", ex, intstring, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Process never touches pass1, so -1 marks only the Cancel path.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try
            ' Both shared filters are reset first, so no stale filter remains from an earlier run.
            library_catagory_filter = ""
            library_filter = ""
            Dim sqlwhere As String = ""
            Dim startcount As Integer = 0
            Dim index As Integer
            For index = 0 To Assets.Items.Count - 1
                If Assets.GetItemChecked(index) Then
                    ' The first checked asset opens the bracket, and startcount = -1 records that
                    ' a bracket is open and must be closed. For example, checking ids 3 and 7
                    ' gives "([resource_id]=3 OR [resource_id]=7".
                    If Len(sqlwhere) = 0 Then
                        sqlwhere &= "([resource_id]=" & ListItemD(Assets, index)
                        startcount = -1
                    Else
                        sqlwhere &= " OR [resource_id]=" & ListItemD(Assets, index)
                    End If
                End If
            Next
            If startcount = -1 Then
                sqlwhere &= ")"
                startcount = 0
            End If

            For index = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(index) Then
                    ' Status either opens the clause or, when an asset group exists and is closed
                    ' (startcount = 0), joins with " AND (". Assets 3 and 7 with status 2 give
                    ' "([resource_id]=3 OR [resource_id]=7) AND ([status]=2)".
                    If Len(sqlwhere) = 0 Then
                        sqlwhere &= "([status]=" & ListItemD(Status, index)
                        startcount = -1

                    ElseIf startcount = 0 Then
                        sqlwhere &= " AND ("
                        startcount = -1
                        sqlwhere &= "[status]=" & ListItemD(Status, index)
                    Else
                        sqlwhere &= " OR [status]=" & ListItemD(Status, index)
                    End If
                End If
            Next
            If startcount = -1 Then
                sqlwhere &= ")"
                startcount = 0
            End If
            ' Each edition checkbox adds its own clause, prefixed with AND only when text already
            ' exists.
            If Primary.Checked Then
                If Len(sqlwhere) = 0 Then
                    sqlwhere &= "([edition]=0) "
                Else
                    sqlwhere &= " AND ([edition]=0) "
                End If
            End If
            If Copy.Checked Then
                If Len(sqlwhere) = 0 Then
                    sqlwhere &= "([edition]=1) "
                Else
                    sqlwhere &= " AND ([edition]=1) "
                End If
            End If

            'create the catagory filter and assign it
            Dim cats As String = ""
            ' startcount is reset because category text is built in its own string, separate from
            ' sqlwhere.
            startcount = 0
            For index = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(index) Then
                    If Len(cats) = 0 Then
                        cats &= "([catagory_id]=" & ListItemD(Category, index)
                        startcount = -1
                    ElseIf startcount = 0 Then
                        cats &= " AND ("
                        startcount = -1
                        cats &= "[catagory_id]=" & ListItemD(Category, index)
                    Else
                        cats &= " OR [catagory_id]=" & ListItemD(Category, index)
                    End If
                End If
            Next
            If startcount = -1 Then
                cats &= ")"
                startcount = 0
            End If
            ' An empty category selection leaves library_catagory_filter as the empty string set
            ' at the start.
            If Len(cats) > 0 Then library_catagory_filter = cats

            If added_date.Checked Then
                Dim datelower As String = Added_Lower.Value
                Dim dateupper As String = Added_To.Value
                ' Both date strings go through Fix_actual_Dates before being placed between #
                ' delimiters, which is the Access date literal syntax.
                Fix_actual_Dates(datelower, dateupper)
                If Len(sqlwhere) = 0 Then
                    sqlwhere &= " ([date1] >=#" & datelower & "# AND [date1] <= #" & dateupper & "#) "
                Else
                    sqlwhere &= " AND ([date1] >=#" & datelower & "# AND [date1] <= #" & dateupper & "#) "
                End If
            End If
            'if no filters at all set force one of the record locked.
            Dim filterFix As String = " Where ([library_id]=" & library_id & ")"
            If Len(sqlwhere) > 0 Then
                library_filter = filterFix & " AND " & sqlwhere
            Else
                library_filter = filterFix
            End If

            Dim sortorder As String = ""
            ' Each checked sort option appends its own ORDER BY clause.
            If O_ID.Checked = True Then sortorder &= " ORDER BY [asset_id]"
            If O_ISBN.Checked = True Then sortorder &= " ORDER BY [ISBN]"
            If O_Type.Checked = True Then sortorder &= " ORDER BY [position1]"
            If O_Status.Checked = True Then sortorder &= " ORDER BY [status]"
            If O_Title.Checked = True Then sortorder &= " ORDER BY [title]"
            If O_Author.Checked = True Then sortorder &= " ORDER BY [author]"
            If O_added.Checked = True Then sortorder &= " ORDER BY [date1]"


            library_filter &= sortorder

            ' The form closes only when the filter was built without error.
            Me.Close()
        Catch ex As Exception
            Dim strerror As String = ""
            Call err("Library Preflight Filters Create Filters", ex, strerror, 0)
        End Try
    End Sub

    Private Sub added_date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles added_date.CheckedChanged
        If added_date.Checked Then
            ' The date pickers can be used only while the added-date filter is checked.
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub
End Class
