''' <summary>
''' Lets the user choose resources, categories, edition, loan and return date ranges and a sort
''' order, and turns those choices into SQL text held in shared Startup_Shutdown fields. On load it
''' fills the Assets and Category checked lists from two queries limited to the current library_id.
''' Process builds library_filter (a WHERE clause plus optional ORDER BY) and a separate
''' library_catagory_filter, then closes the form. Cancel sets Startup_Shutdown.pass1 to -1 instead.
''' The loaded field is set in Shown so that the load work runs only until the form has been shown.
''' </summary>
Public Class PreFlight_Library_History_Filters
    '// *************************
    '// *** Form layout
    '// *************************
    Private loaded As Integer
    ''' <summary>
    ''' Nothing happens on category selection; the checked categories are only read when Process is
    ''' clicked.
    ''' </summary>
    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged

    End Sub
    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Every key press is handed to the help helper along with the form's Tag string.
        Help_Setup.LoadHelpKey(e, CStr(Tag))
    End Sub
    ''' <summary>
    ''' The scaling calls bracket InitializeComponent, so the auto mode is set before the controls
    ''' are created and the rescale runs once they exist.
    ''' </summary>
    Public Sub New()
        ' ****************************
        ' *** Scaling for the form ***
        ' ****************************
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' *** Adjusted FONT SIZES for screen ***
        Me.InitializeComponent()
        ' *** Adjusted SIZE of FORM from screen font settings ***
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub PreFlight_Library_Catalogue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '// **************************
        '// *** Form Initalisation ***
        '// **************************
        ' *** Avoid two SHOWN invents on form open ***
        Dim errProgram As String
        Try
            ' loaded starts at 0 and becomes -1 only in the Shown handler, so any load event after
            ' the form is shown returns here without reloading the lists.
            If (loaded = -1) Then Return
            '
            ' *** Set form's help details ***
            Help_Setup.LoadHelp(Me)
            ' 
            ' *** Preload the combo box values ***
            Common_Scaling.Change_To_Arial_10_Font(Assets)
            Common_Scaling.Change_To_Arial_10_Font(Category)
            ' The library id is concatenated straight into the query text, so only this library's
            ' resources are listed.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & CStr(Startup_Shutdown.library_id) & ";")
            ' The loop runs from 0 to Startup_Shutdown.MaxRowSV inclusive, so that value is read
            ' as the last row index of the view just opened; each row adds its display text and
            ' its id to the list.
            For a As Integer = 0 To Startup_Shutdown.MaxRowSV
                CommonClass.ListBuild(Assets, DB_Family_View_Single.ViewSV("resource", a), DB_Family_View_Single.ViewSV("resource_id", a))
            Next
            ' *** Preload the combo box values ***
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & CStr(Startup_Shutdown.library_id) & ";")
            For a As Integer = 0 To Startup_Shutdown.MaxRowSV
                CommonClass.ListBuild(Category, DB_Family_View_Single.ViewSV("catagory", a), DB_Family_View_Single.ViewSV("catagory_id", a))
            Next
        Catch ex As Exception
            errProgram = ""
            ' Any failure while loading is reported with an empty program string and a zero code,
            ' leaving the lists partly filled.
            Error_Control.err("Library Preflight History Filters", ex, errProgram, 0)
        End Try
    End Sub
    '// ****************************
    '// *** Buttons on the form ***
    '// ****************************
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        '
        Startup_Shutdown.pass1 = -1
        ' The shared filter fields are not touched here, so they keep whatever values they held
        ' before the form opened.
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' ****************************
        ' *** Provide form HELP
        ' ****************************
        Help_Setup.LoadHelpButton(CStr(Tag))
    End Sub
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        '
        Dim errProgram As String
        Dim count As Integer
        Dim filter_text As String
        Dim date_from As String
        Dim date_to As String
        Dim WHERE As String, ORDER As String
        Try
            ' Both shared filters are cleared first so that nothing from an earlier run is carried
            ' into this one.
            Startup_Shutdown.library_catagory_filter = ""
            Startup_Shutdown.library_filter = ""
            filter_text = ""
            count = 0
            ' count = -1 records that a bracket was opened. For example, with checked ids 3 and 7
            ' the text becomes "([resource_id]=3 OR [resource_id]=7)".
            For a As Integer = 0 To Assets.Items.Count - 1
                If Assets.GetItemChecked(a) = True Then
                    If (Len(filter_text) = 0) Then
                        filter_text = CStr(filter_text & "([resource_id]=" & CommonClass.ListItemD(Assets, a))
                        count = -1
                    Else
                        filter_text = CStr(filter_text & " OR [resource_id]=" & CommonClass.ListItemD(Assets, a))
                    End If
                End If
            Next
            If count = -1 Then
                filter_text = filter_text & ")"
                count = 0
            End If
            ' Edition tests are joined with AND to whatever resource text already exists, or start
            ' the text if none was built.
            If (Primary.Checked = True) Then
                If (Len(filter_text) = 0) Then
                    filter_text = filter_text & "([edition]=0) "
                Else
                    filter_text = filter_text & " AND ([edition]=0) "
                End If
            End If
            If (Copy.Checked = True) Then
                If (Len(filter_text) = 0) Then
                    filter_text = filter_text & "([edition]=1) "
                Else
                    filter_text = filter_text & " AND ([edition]=1) "
                End If
            End If
            '
            Dim category_or As String
            category_or = ""
            count = 0
            ' Categories build their own bracketed OR group. For example, with ids 2 and 5 the
            ' group is "([catagory_id]=2 OR [catagory_id]=5)". It is stored in
            ' library_catagory_filter, not merged into library_filter.
            For a As Integer = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(a) = True Then
                    If (Len(category_or) = 0) Then
                        category_or = CStr(category_or & "([catagory_id]=" & CommonClass.ListItemD(Category, a))
                        count = -1
                    ElseIf count = 0 Then
                        category_or = category_or & " AND ("
                        count = -1
                        category_or = CStr(category_or & "[catagory_id]=" & CommonClass.ListItemD(Category, a))
                    Else
                        category_or = CStr(category_or & " OR [catagory_id]=" & CommonClass.ListItemD(Category, a))
                    End If
                End If
            Next
            If count = -1 Then
                category_or = category_or & ")"
                count = 0
            End If
            If (Len(category_or) > 0) Then
                Startup_Shutdown.library_catagory_filter = category_or
            End If

            ' *** Build Borrowed DATE section ***
            If (enabled_report_loan_date.Checked = True) Then
                ' The picker values are turned into strings, and Fix_actual_Dates receives both
                ' strings and may rewrite them before they are placed between # signs as date
                ' literals.
                date_from = CStr(loan_from.Value)
                date_to = CStr(loan_to.Value)
                Call Common_Dates.Fix_actual_Dates(date_from, date_to)
                If (Len(filter_text) = 0) Then
                    filter_text = filter_text & " ([Loan_Date] >=#" & date_from & "# AND [Loan_Date] <= #" & date_to & "#) "
                Else
                    filter_text = filter_text & " AND ([Loan_Date] >=#" & date_from & "# AND [Loan_Date] <= #" & date_to & "#) "
                End If
            End If

            ' *** Build Returned DATE section ***
            If (enabled_report_return.Checked = True) Then
                ' The return range follows the same pattern as the loan range, on [Loan_return],
                ' and is joined with AND.
                date_from = CStr(Return_from.Value)
                date_to = CStr(return_to.Value)
                Call Common_Dates.Fix_actual_Dates(date_from, date_to)
                If (Len(filter_text) = 0) Then
                    filter_text = filter_text & " ([Loan_return] >=#" & date_from & "# AND [Loan_return] <= #" & date_to & "#) "
                Else
                    filter_text = filter_text & " AND ([Loan_return] >=#" & date_from & "# AND [Loan_return] <= #" & date_to & "#) "
                End If
            End If

            ' The library test is always present. For example, library_id 4 with resource 3
            ' checked gives " Where ([library_id]=4) AND ([resource_id]=3)".
            WHERE = " Where ([library_id]=" & CStr(Startup_Shutdown.library_id) & ")"
            If Len(filter_text) > 0 Then
                Startup_Shutdown.library_filter = WHERE & " AND " & filter_text
            Else
                Startup_Shutdown.library_filter = WHERE
            End If
            ' Each checked ordering option appends its own full ORDER BY clause; if none is
            ' checked, no ordering is added.
            ORDER = ""
            If O_ID.Checked = True Then
                ORDER = ORDER & " ORDER BY [asset_id]"
            End If
            If O_Due.Checked = True Then
                ORDER = ORDER & " ORDER BY [Loan_return]"
            End If
            If O_Borrowed.Checked = True Then
                ORDER = ORDER & " ORDER BY [Loan_date]"
            End If
            If O_Title.Checked = True Then
                ORDER = ORDER & " ORDER BY [Title]"
            End If
            If O_Person.Checked = True Then
                ORDER = ORDER & " ORDER BY [Surname],[Primary_name],[Surname_id],[Position1]"
            End If
            ' The ORDER BY text is placed after the WHERE text, and the form closes without
            ' setting pass1.
            Startup_Shutdown.library_filter = Startup_Shutdown.library_filter & ORDER
            Close()
        Catch ex As Exception
            errProgram = ""
            Error_Control.err("Library Preflight History Create Filters", ex, errProgram, 0)
        End Try
    End Sub
    Private Sub added_date_CheckedChanged(sender As Object, e As EventArgs) Handles enabled_report_loan_date.CheckedChanged
        '
        If (enabled_report_loan_date.Checked = True) Then
            ' The panel is enabled only while the loan date box is ticked; Process reads the check
            ' box, not the panel.
            Borrowed_panel.Enabled = True
        Else
            Borrowed_panel.Enabled = False
        End If
    End Sub
    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' *** Avoid two SHOWN invents on form open ***
        loaded = -1
    End Sub
    Private Sub enabled_report_return_CheckedChanged(sender As Object, e As EventArgs) Handles enabled_report_return.CheckedChanged
        '
        If (enabled_report_return.Checked = True) Then
            ' The return panel follows its check box in the same way as the borrowed panel.
            Return_Panel.Enabled = True
        Else
            Return_Panel.Enabled = False
        End If
    End Sub
End Class
