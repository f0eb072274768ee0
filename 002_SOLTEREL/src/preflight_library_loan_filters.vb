''' <summary>
''' A filter dialog for the library loan report: on load it fills the Assets and Category checked
''' lists from two queries scoped to library_id, and the Process button turns the checked items,
''' edition boxes, date ranges and sort option into SQL text. Results go back through shared
''' variables rather than a return value: library_filter holds a WHERE clause plus any ORDER BY,
''' library_catagory_filter holds a separate category condition, and pass3/pass4 carry the overdue
''' setting. Cancel sets pass1 to -1 instead. The check-box handlers only enable or disable the
''' panels holding the matching pickers.
''' </summary>
Public Class PreFlight_Library_Loan_Filters

#Region "System and User Procedures"
    Private Sub Category_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Category.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Key presses on the form go to the shared help routine together with the form's Tag, the same
    ''' Tag the Help button passes.
    ''' </summary>
    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)

    End Sub
    ''' <summary>
    ''' The auto-scaling mode is in force while InitializeComponent builds the designer controls,
    ''' and the rescale mode is set only afterwards, so moving either call changes which mode the
    ''' layout sees.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)                  'Turn ON Auto Scaling for Visual Check
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)               'Turn OFF Auto Scaling for Production

    End Sub
    Private Sub PreFlight_Library_Catalogue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim err_location As String

        Try

            ' loaded starts at 0 and is set to -1 only in the Shown handler, so the lists are
            ' filled before the form first appears and are not refilled if Load fires again.
            If loaded = -1 Then Return

            '******************************************************************
            'Help Records
            '******************************************************************
            LoadHelp(Me)

            '******************************************************************
            'Change Font On List Boxes
            '******************************************************************
            Common_Scaling.Change_To_Arial_10_Font(Assets)
            Common_Scaling.Change_To_Arial_10_Font(Category)

            '******************************************************************
            'load assets and catagories
            '******************************************************************
            OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
            ' MaxRowSV is used as an inclusive last row index. ListBuild stores each resource name
            ' with its resource_id, which ListItemD reads back by index in btn_Process_Click.
            For l As Integer = 0 To MaxRowSV
                ListBuild(Assets, ViewSV("resource", l), ViewSV("resource_id", l))
            Next

            ' Categories are loaded the same way, with catagory_id as the value behind each name.
            OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
            For l As Integer = 0 To MaxRowSV
                ListBuild(Category, ViewSV("catagory", l), ViewSV("catagory_id", l))
            Next

        Catch ex As Exception
            err_location = ""
            err("Library Preflight Loan Filters", ex, err_location, 0)
        End Try
    End Sub
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' This form sets pass1 only here, so -1 is what tells the caller the dialog was cancelled
        ' rather than processed.
        pass1 = -1
        Close()

    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click

        LoadHelpButton(Me.Tag)

    End Sub
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim err_location As String
        Dim selection_type As Integer
        Dim month_nm As Object
        Dim start_date As String
        Dim end_date As String
        Dim doc_filter As String
        Dim x As Integer
        Dim selection_string As String
        Dim catalogue_filter As String
        Dim sort_string As String

        Try
            ' Both shared filters are cleared first, so nothing from an earlier run survives. If
            ' no category is checked, library_catagory_filter stays empty.
            library_catagory_filter = ""
            library_filter = ""
            '******************************************************************
            'assets
            '******************************************************************
            'Filter records on resource_id (assets)
            selection_string = ""
            selection_type = 0
            ' Checked assets are ORed inside one bracket, e.g. ids 3 and 7 give "([resource_id]=3
            ' OR [resource_id]=7". selection_type = -1 records that the bracket is still open.
            For x = 0 To Assets.Items.Count - 1
                If Assets.GetItemChecked(x) Then
                    If Len(selection_string) = 0 Then
                        selection_string = selection_string & "([resource_id]=" & ListItemD(Assets, x)
                        selection_type = -1
                    Else
                        selection_string = selection_string & " OR [resource_id]=" & ListItemD(Assets, x)
                    End If
                End If
            Next

            ' This closes the bracket opened in the loop; with no asset checked, no bracket was
            ' opened and none is added.
            If selection_type = -1 Then
                selection_string += ")"
                selection_type = 0
            End If

            ' Each edition condition is joined with AND when text already exists, otherwise it
            ' starts the string. Each one leaves a trailing space.
            If Primary.Checked Then
                If Len(selection_string) = 0 Then
                    selection_string += "([edition]=0) "
                Else
                    selection_string += " AND ([edition]=0) "
                End If
            End If

            If Copy.Checked Then
                If Len(selection_string) = 0 Then
                    selection_string += "([edition]=1) "
                Else
                    selection_string += " AND ([edition]=1) "
                End If
            End If

            '******************************************************************
            'catalogue
            '******************************************************************
            'Filter records on catagory_id
            catalogue_filter = ""
            selection_type = 0
            ' Category ids follow the same pattern: the first checked item opens the bracket and
            ' sets selection_type to -1, so the second and later ones take the OR branch, e.g. ids
            ' 2 and 5 give "([catagory_id]=2 OR [catagory_id]=5".
            For x = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(x) Then
                    If Len(catalogue_filter) = 0 Then
                        catalogue_filter = catalogue_filter & "([catagory_id]=" & ListItemD(Category, x)
                        selection_type = -1
                    Else
                        If selection_type = 0 Then
                            'first time
                            catalogue_filter = catalogue_filter & " AND ("
                            selection_type = -1    'First loop complete
                            catalogue_filter = catalogue_filter & "[catagory_id]=" & ListItemD(Category, x)
                        Else
                            catalogue_filter = catalogue_filter & " OR [catagory_id]=" & ListItemD(Category, x)
                        End If
                    End If
                End If
            Next
            If selection_type = -1 Then
                catalogue_filter += ")"
                selection_type = 0
            End If

            ' The category condition is not merged into library_filter. It has no WHERE or AND of
            ' its own, so whatever reads library_catagory_filter must join it.
            If Len(catalogue_filter) > 0 Then
                library_catagory_filter = catalogue_filter  'Set type
            End If

            '******************************************************************
            'Dates-Loaned
            '******************************************************************

            If enabled_report_loan_date.Checked Then

                'Add the filter for the added dates and as a date range
                start_date = loan_from.Value
                ' The pickers' Value is turned into strings before Fix_actual_Dates sees them.
                ' They are then placed between # delimiters as date literals, giving a range
                ' inclusive at both ends.
                end_date = loan_to.Value

                'Must be a date.      
                Fix_actual_Dates(start_date, end_date)

                'add selected date range to filter
                If Len(selection_string) = 0 Then
                    selection_string = selection_string & " ([Loan_Date] >=#" & start_date & "# AND [Loan_Date] <= #" & end_date & "#) "
                Else
                    selection_string = selection_string & " AND ([Loan_Date] >=#" & start_date & "# AND [Loan_Date] <= #" & end_date & "#) "
                End If
            End If

            '******************************************************************
            'Dates-Return
            '******************************************************************

            If enabled_report_return.Checked Then

                'Add the filter for the due dates and as a date range
                start_date = Return_from.Value
                ' The due-date range is built like the loan range. If both are enabled they are
                ' joined with AND, so a row must fall in both.
                end_date = return_to.Value

                'Must be a date.      
                Fix_actual_Dates(start_date, end_date)

                'add selected date range to filter
                If Len(selection_string) = 0 Then
                    selection_string = selection_string & " ([Due_Date] >=#" & start_date & "# AND [Due_Date] <= #" & end_date & "#) "
                Else
                    selection_string = selection_string & " AND ([Due_Date] >=#" & start_date & "# AND [Due_Date] <= #" & end_date & "#) "
                End If
            End If


            'Final filter out-Firstly added available filter to record selection
            doc_filter = " Where (" _
                  & "[library_id]=" & library_id & ")"

            ' Every filter is scoped to the current library. For library 5 with asset 3 and
            ' edition 0 checked, the result is " Where ([library_id]=5) AND ([resource_id]=3) AND
            ' ([edition]=0) ".
            If Len(selection_string) > 0 Then
                'Join it to the library_id filter
                library_filter = doc_filter & " AND " & selection_string
            Else
                'The library_id filter is al you have so set as filter action
                'Not necessary but added to show type of operation
                library_filter = doc_filter                     'Set type
            End If

            '******************************************************************
            'Sort
            '******************************************************************
            sort_string = ""

            ' The sort options are read in this order and each one appends a complete ORDER BY
            ' clause. With none checked, no ordering is added.
            If O_ID.Checked Then
                sort_string = sort_string + " ORDER BY [asset_id]"
            End If

            If O_Due.Checked Then
                sort_string = sort_string + " ORDER BY [due_date]"
            End If

            If O_Borrowed.Checked Then
                sort_string = sort_string + " ORDER BY [Loan_date]"
            End If

            If O_Title.Checked Then
                sort_string = sort_string + " ORDER BY [Title]"
            End If

            If O_Person.Checked Then
                sort_string = sort_string + " ORDER BY [Surname],[Primary_name],[Surname_id],[Position1]"
            End If

            ' The sort text goes after the WHERE text, so library_filter is meant to follow the
            ' FROM part of a query.
            library_filter = library_filter + sort_string


            '******************************************************************
            'report on overdues only
            '******************************************************************
            If Assets_on_loan.Checked Then
                ' pass4 is written only in the overdue branch below, so in this branch it keeps
                ' whatever value it had before.
                pass3 = 0                           'report on all assets on loan
            Else
                pass3 = -1                          'report only on overdue assets
                'Due Date Serial Number
                '/// build up results date
                With over_due.Value
                    ' Only the day part is read here. Year and month come from over_due.Value in
                    ' the next line.
                    month_nm = .Day                                     'Day of the month
                End With

                ' Rebuilding the date from its year, month and day drops the time of day, so
                ' ToOADate returns a whole day serial and CInt loses nothing; e.g. a picker value
                ' of serial 45000.625 (15:00) gives pass4 = 45000.
                pass4 = CInt(DateSerial(DateAndTime.Year(over_due.Value), DateAndTime.Month(over_due.Value), month_nm).ToOADate)
            End If


            ' The form closes only after every filter is built. On an exception the error is
            ' reported and the dialog stays open.
            Close()

        Catch ex As Exception
            err_location = ""
            err("Library Preflight Loan Create Filters", ex, err_location, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Enabling the panel makes the loan-date pickers editable only when their range will be used
    ''' in the filter.
    ''' </summary>
    Private Sub added_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enabled_report_loan_date.CheckedChanged
        If enabled_report_loan_date.Checked Then
            Borrowed_panel.Enabled = True
        Else
            Borrowed_panel.Enabled = False
        End If
    End Sub
    Private Sub PreFlight_Library_Catalogue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Marks the first display so that a later Load does no work.
        loaded = -1
    End Sub
    ''' <summary>
    ''' Assets_only_panel follows Assets_overdue. btn_Process_Click itself reads Assets_on_loan to
    ''' choose between pass3 = 0 and -1.
    ''' </summary>
    Private Sub Assets_overdue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Assets_overdue.CheckedChanged
        If Assets_overdue.Checked Then
            Assets_only_panel.Enabled = True
        Else
            Assets_only_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The return-date panel follows its check box, as the loan-date panel does.
    ''' </summary>
    Private Sub enabled_report_return_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles enabled_report_return.CheckedChanged
        If enabled_report_return.Checked Then
            Return_Panel.Enabled = True
        Else
            Return_Panel.Enabled = False
        End If
    End Sub

#End Region

#Region "Form Level Declarations"
    ''' <summary>
    ''' 0 until the form is first shown, -1 afterwards. It is read only at the top of the Load
    ''' handler.
    ''' </summary>
    Private loaded As Integer
#End Region


End Class
