' Lets the user pick filters, ordering and output fields for a library catalogue report, and hands
' them on through shared Startup_Shutdown fields rather than return values. Load fills four
' checked lists: two come from per-library database queries and two from fixed id lists. The
' Process button turns the checked items into a WHERE clause with an ORDER BY in library_filter, a
' separate category clause in library_catagory_filter, and pass4 to pass12 flags, then closes the
' form. Cancel instead sets pass1 to -1 and closes, leaving the filter fields as they were. The
' loaded field, set when the form is first shown, stops Load from filling the lists again if it
' fires later.
Imports Xceed.Zip
Imports Xceed.Ftp
Imports Xceed.FileSystem
Imports System.IO
Imports Custom_Report
Public Class PreFlight_Library_Catalogue

    Private Sub PreFlight_Library_Catalogue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'lets developer enter any form object tag value of helpindex =  number and provide name of form in help URL file for context-sensitive help
        'if F1 help key pressed
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Category_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Category.SelectedIndexChanged

    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires after the first Load, so setting -1 here lets that first Load run and makes
        ' any later Load exit before it fills the lists again.
        loaded = -1
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

#End Region
    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1; Load checks it before doing
    ''' anything.
    ''' </summary>
    Dim loaded As Integer
    Private Sub PreFlight_Library_Catalogue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'setup the screen
        Dim message As String
        Try
            If loaded = -1 Then Exit Sub
            'load the help file so help is available
            Call Help_Setup.LoadHelp(Me)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Assets)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Category)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Status)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Fields_Include)
            ' library_id is concatenated into the SQL text. Each row's resource name becomes the
            ' list text, and its resource_id becomes the item's stored value, which Process reads
            ' back with ListItemD.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & Startup_Shutdown.library_id & ";")
            For x = 0 To Startup_Shutdown.MaxRowSV
                'load boxes
                Call CommonClass.ListBuild(Me.Assets, DB_Family_View_Single.ViewSV("resource", x), DB_Family_View_Single.ViewSV("resource_id", x))
            Next
            ' Process writes these ids 1 to 6 straight into the [status] condition, so they must
            ' match the values stored in the status column.
            Call CommonClass.ListBuild(Me.Status, "On Shelf", 1)
            Call CommonClass.ListBuild(Me.Status, "On Loan", 2)
            Call CommonClass.ListBuild(Me.Status, "On Hold", 3)
            Call CommonClass.ListBuild(Me.Status, "In Repair", 4)
            Call CommonClass.ListBuild(Me.Status, "Lost", 5)
            Call CommonClass.ListBuild(Me.Status, "Archived", 6)
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & Startup_Shutdown.library_id & ";")
            For x = 0 To Startup_Shutdown.MaxRowSV
                'load boxes
                Call CommonClass.ListBuild(Me.Category, DB_Family_View_Single.ViewSV("catagory", x), DB_Family_View_Single.ViewSV("catagory_id", x))
            Next
            ' Process matches ids 1 to 9 in its Select Case, where id n sets pass(n+3); for
            ' example, Author (2) sets pass5.
            Call CommonClass.ListBuild(Me.Fields_Include, "ISBN", 1)
            Call CommonClass.ListBuild(Me.Fields_Include, "Author", 2)
            Call CommonClass.ListBuild(Me.Fields_Include, "Asset Type", 3)
            Call CommonClass.ListBuild(Me.Fields_Include, "Category", 4)
            Call CommonClass.ListBuild(Me.Fields_Include, "Added Date", 5)
            Call CommonClass.ListBuild(Me.Fields_Include, "Comment", 6)
            Call CommonClass.ListBuild(Me.Fields_Include, "Status", 7)
            Call CommonClass.ListBuild(Me.Fields_Include, "Loan Period", 8)
            Call CommonClass.ListBuild(Me.Fields_Include, "Copy Type", 9)
        Catch ex As Exception
            ' Any failure while loading goes to Error_Control.err with an empty message, and the
            ' lists keep whatever was added before the failure.
            message = ""
            Call Error_Control.err("Library Preflight Catalogue Filters", ex, message, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' Only Cancel sets pass1, to -1; the filter strings and the pass4 to pass12 flags are left
        ' untouched here.
        Startup_Shutdown.pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        'ask Help_Setup to load the help based on the this Form's Tag value
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim message As String
        Try
            Dim filter As String
            Dim counter As Integer
            Dim filter2 As String
            Dim first As String
            Dim second As String
            Dim and_type As String
            Dim filter_sort As String
            'set up the filters
            Startup_Shutdown.library_catagory_filter = ""
            Startup_Shutdown.library_filter = ""
            filter = ""
            ' counter is -1 while a parenthesised OR group is open and 0 once it is closed; the
            ' loops below use it to decide whether to append ' OR', open with ' AND (' or close
            ' with ')'.
            counter = 0
            For i = 0 To Me.Assets.Items.Count - 1
                If Me.Assets.GetItemChecked(i) = True Then
                    If Len(filter) = 0 Then
                        filter &= "([resource_id]=" & CommonClass.ListItemD(Me.Assets, i)
                        counter = -1
                    Else
                        filter &= " OR [resource_id]=" & CommonClass.ListItemD(Me.Assets, i)
                    End If
                End If
            Next
            ' For example, checking assets 3 and 5 gives '([resource_id]=3 OR [resource_id]=5)'
            ' after this close.
            If counter = -1 Then
                filter &= ")"
                counter = 0
            End If
            'status range
            For i = 0 To Me.Status.Items.Count - 1
                If Me.Status.GetItemChecked(i) = True Then
                    If Len(filter) = 0 Then
                        filter &= "([status]=" & CommonClass.ListItemD(Me.Status, i)
                        counter = -1
                    Else
                        ' With assets already in filter and their group closed, the first status
                        ' opens ' AND ('; statuses 1 and 2 then append ' AND ([status]=1 OR
                        ' [status]=2)'.
                        If counter = 0 Then
                            filter &= " AND ("
                            counter = -1
                            filter &= "[status]=" & CommonClass.ListItemD(Me.Status, i)
                        Else
                            filter &= " OR [status]=" & CommonClass.ListItemD(Me.Status, i)
                        End If
                    End If
                End If
            Next
            If counter = -1 Then
                filter &= ")"
                counter = 0
            End If

            ' Primary and Copy each add their own edition test. When filter is empty the test
            ' starts the clause; otherwise it is joined with AND.
            If Primary.Checked = True Then
                '0 primary
                If Len(filter) = 0 Then
                    filter &= "([edition]=0) "
                Else
                    filter &= " AND ([edition]=0) "
                End If
            End If
            If Copy.Checked = True Then
                '1 copy
                If Len(filter) = 0 Then
                    filter &= "([edition]=1) "
                Else
                    filter &= " AND ([edition]=1) "
                End If
            End If

            'set up the category filter
            filter2 = ""
            counter = 0
            ' Categories go into filter2, kept apart from the main filter, and are stored in
            ' library_catagory_filter only when at least one is checked, so that field stays empty
            ' otherwise.
            For i = 0 To Me.Category.Items.Count - 1
                If Me.Category.GetItemChecked(i) = True Then
                    If Len(filter2) = 0 Then
                        filter2 &= "([catagory_id]=" & CommonClass.ListItemD(Me.Category, i)
                        counter = -1
                    Else
                        If counter = 0 Then
                            filter2 &= " AND ("
                            counter = -1
                            filter2 &= "[catagory_id]=" & CommonClass.ListItemD(Me.Category, i)
                        Else
                            filter2 &= " OR [catagory_id]=" & CommonClass.ListItemD(Me.Category, i)
                        End If
                    End If
                End If
            Next
            If counter = -1 Then
                filter2 &= ")"
                counter = 0
            End If
            If Len(filter2) > 0 Then
                Startup_Shutdown.library_catagory_filter = filter2
            End If
            'set up date range
            If Me.added_date.Checked = True Then
                ' The picker values are turned into strings and passed to
                ' Common_Dates.Fix_actual_Dates. They are then wrapped in # delimiters, the
                ' Access/Jet date literal form, as an inclusive range on [date1].
                first = Me.Added_Lower.Value
                second = Me.Added_To.Value
                Call Common_Dates.Fix_actual_Dates(first, second)
                If Len(filter) = 0 Then
                    filter &= " ([date1] >=#" & first & "# AND [date1] <= #" & second & "#) "
                Else
                    filter &= " AND ([date1] >=#" & first & "# AND [date1] <= #" & second & "#) "
                End If
            End If
            ' Every filter is limited to the current library; for example, library 4 with only
            ' statuses 1 and 2 checked gives ' Where ([library_id]=4) AND ([status]=1 OR
            ' [status]=2)'.
            and_type = " Where ([library_id]=" & Startup_Shutdown.library_id & ")"
            If Len(filter) > 0 Then
                Startup_Shutdown.library_filter = and_type & " AND " & filter
            Else
                Startup_Shutdown.library_filter = and_type
            End If
            filter_sort = ""
            ' Each checked ordering option appends a complete ORDER BY clause, such as ' ORDER BY
            ' [title]'; with none checked the query gets no sort.
            If O_ID.Checked = True Then
                filter_sort &= " ORDER BY [asset_id]"
            End If
            If O_ISBN.Checked = True Then
                filter_sort &= " ORDER BY [ISBN]"
            End If
            If O_Type.Checked = True Then
                filter_sort &= " ORDER BY [position1]"
            End If
            If O_Status.Checked = True Then
                filter_sort &= " ORDER BY [status]"
            End If
            If O_Title.Checked = True Then
                filter_sort &= " ORDER BY [title]"
            End If
            If O_Author.Checked = True Then
                filter_sort &= " ORDER BY [author]"
            End If
            If O_added.Checked = True Then
                filter_sort &= " ORDER BY [date1]"
            End If

            Startup_Shutdown.library_filter = Startup_Shutdown.library_filter & filter_sort
            ' All nine field flags are reset to 0, so only the fields checked in this run end up
            ' as -1.
            Startup_Shutdown.pass4 = 0
            Startup_Shutdown.pass5 = 0
            Startup_Shutdown.pass6 = 0
            Startup_Shutdown.pass7 = 0
            Startup_Shutdown.pass8 = 0
            Startup_Shutdown.pass9 = 0
            Startup_Shutdown.pass10 = 0
            Startup_Shutdown.pass11 = 0
            Startup_Shutdown.pass12 = 0

            For i = 0 To Me.Fields_Include.Items.Count - 1
                If Me.Fields_Include.GetItemChecked(i) = True Then
                    ' ListItemD returns the id given to the item at load, so any id outside 1 to 9
                    ' leaves every flag at 0.
                    Select Case CommonClass.ListItemD(Me.Fields_Include, i)
                        Case 1
                            Startup_Shutdown.pass4 = -1
                        Case 2
                            Startup_Shutdown.pass5 = -1
                        Case 3
                            Startup_Shutdown.pass6 = -1
                        Case 4
                            Startup_Shutdown.pass7 = -1
                        Case 5
                            Startup_Shutdown.pass8 = -1
                        Case 6
                            Startup_Shutdown.pass9 = -1
                        Case 7
                            Startup_Shutdown.pass10 = -1
                        Case 8
                            Startup_Shutdown.pass11 = -1
                        Case 9
                            Startup_Shutdown.pass12 = -1
                    End Select
                End If
            Next
            ' Close is inside the Try, so if building the filters throws, the error is reported
            ' and the dialog stays open with the shared fields partly set.
            Me.Close()
        Catch ex As Exception
            message = ""
            Call Error_Control.err("Library Preflight Catalogue Create Filters", ex, message, 0)
        End Try
    End Sub

    Private Sub added_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles added_date.CheckedChanged
        ' The date panel is enabled only while added_date is checked, matching Process, which
        ' reads the date pickers only in that case.
        If Me.added_date.Checked = True Then
            Me.added_panel.Enabled = True
        Else
            Me.added_panel.Enabled = False
        End If
    End Sub
End Class
