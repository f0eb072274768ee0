''' <summary>
''' A Windows Forms dialog that collects filter criteria for library assets. Each criterion is a
''' status or category checklist, a text field, a Primary or Copy choice, or a date range. On first
''' load, the form registers itself in Library_Asset_Filters_Module, loads help and fills both
''' checklists. Date range panels are enabled only while their checkbox is ticked. Closing sets the
''' shared flag Startup_Shutdown.pass3 to -1 if any criterion is set and to 0 otherwise. Reset
''' clears every criterion after the user confirms.
''' </summary>
Public Class Library_Asset_Filters
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1, so Load fills the lists only before the form has first
    ''' been shown and never adds duplicate items.
    ''' </summary>
    Dim loaded As Integer
    'Seperate call on events to cycle setup and acessing global variable values
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Starts from 0 meaning no filter; the chain stops at the first criterion found. Trimmed
        ' text that is blank, such as "   ", does not count. Primary or Copy counts, but Both, the
        ' reset default, does not.
        Startup_Shutdown.pass3 = 0
        If Me.Status.CheckedItems.Count > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.Category.CheckedItems.Count > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Len(Trim(Me.Title.Text)) > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Len(Trim(Me.Author.Text)) > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Len(Trim(Me.Comment.Text)) > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Len(Trim(Me.ISBN.Text)) > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.Primary.Checked = True Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.Copy.Checked = True Then
            Startup_Shutdown.pass3 = -1
        ElseIf Len(Trim(Me.Surname.Text)) > 0 Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.added_date.Checked = True Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.Loaned_Date.Checked = True Then
            Startup_Shutdown.pass3 = -1
        ElseIf Me.Due_Asset.Checked = True Then
            Startup_Shutdown.pass3 = -1
        End If
        ' pass3 is set before closing, so code reading it after the dialog closes sees the result.
        Me.Close()
    End Sub

    Private Sub Library_Asset_Filters_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is passed as the help key for key presses.
        Help_Setup.LoadHelpKey(e, CStr(Me.Tag))
    End Sub

    Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Library_Asset_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load
        If loaded <> -1 Then
            Call Help_Setup.LoadHelp(Me)
            ' Publishes this instance so module code can read the filter controls.
            Library_Asset_Filters_Module.Access_Library_Filters = Me
            Call Common_Scaling.Change_To_Arial_10_Font(Status)
            Call Common_Scaling.Change_To_Arial_10_Font(Category)
            ' Each status gets a fixed numeric id from 1 to 6 alongside its text.
            Call CommonClass.ListBuild(Status, "On Shelf", 1)
            Call CommonClass.ListBuild(Status, "On Loan", 2)
            Call CommonClass.ListBuild(Status, "On Hold", 3)
            Call CommonClass.ListBuild(Status, "In Repair", 4)
            Call CommonClass.ListBuild(Status, "Lost", 5)
            Call CommonClass.ListBuild(Status, "Archived", 6)
            ' Categories are limited to the current library_id. The loop runs through MaxRowSV
            ' inclusive, so it is treated as the last row index OpenSV filled.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & CStr(Startup_Shutdown.library_id) & ";")
            For x As Integer = 0 To Startup_Shutdown.MaxRowSV
                Call CommonClass.ListBuild(Category, DB_Family_View_Single.ViewSV("catagory", x), DB_Family_View_Single.ViewSV("catagory_id", x))
            Next
        End If
    End Sub

    Private Sub added_date_CheckedChanged(sender As Object, e As EventArgs) Handles added_date.CheckedChanged
        ' The panel's enabled state follows the checkbox, so its date pickers can only be edited
        ' while that date filter is on.
        If added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If

    End Sub

    Private Sub Due_Asset_CheckedChanged(sender As Object, e As EventArgs) Handles Due_Asset.CheckedChanged
        If Due_Asset.Checked = True Then
            due_panel.Enabled = True
        Else
            due_panel.Enabled = False
        End If
    End Sub

    Private Sub Loaned_Date_CheckedChanged(sender As Object, e As EventArgs) Handles Loaned_Date.CheckedChanged
        If Loaned_Date.Checked = True Then
            loan_panel.Enabled = True
        Else
            loan_panel.Enabled = False
        End If
    End Sub

    Private Sub Library_Asset_Filters_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set once the form is on screen, marking setup as finished for Load.
        loaded = -1
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click
        Dim answer As Integer
        Dim count As Integer
        ' Answering No leaves every filter unchanged.
        answer = MsgBox("Please confirm that you wish to reset all filters", vbQuestion Or vbYesNo, Startup_Shutdown.Pc)
        If answer = vbNo Then Exit Sub
        count = 0
        ' Unchecks items by index; setting SelectedIndex to -1 afterwards also clears the
        ' highlight.
        While count < Status.Items.Count
            Status.SetItemChecked(count, False)
            count = count + 1
        End While
        Status.SelectedIndex = -1
        count = 0
        While count < Category.Items.Count
            Category.SetItemChecked(count, False)
            count = count + 1
        End While
        Category.SelectedIndex = -1
        Title.Text = ""
        Author.Text = ""
        Comment.Text = ""
        ISBN.Text = ""
        ' Both restores the default choice. Unticking the date checkboxes fires their
        ' CheckedChanged handlers, which disable the panels. The pickers are reset to the current
        ' time.
        Both.Checked = True
        added_date.Checked = False
        Due_Asset.Checked = False
        Loaned_Date.Checked = False
        Surname.Text = ""
        Added_Lower.Value = Now()
        Added_To.Value = Now()
        Due_Lower.Value = Now()
        Due_To.Value = Now()
        Loaned_lower.Value = Now()
        Loaned_To.Value = Now()
    End Sub

    Private Sub Category_GotFocus(sender As Object, e As EventArgs) Handles Category.GotFocus
        ' Focusing either list clears the other's selection, so only one list shows a highlight at
        ' a time.
        Me.Status.SelectedIndex = -1
    End Sub

    Private Sub Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Category.SelectedIndexChanged

    End Sub

    Private Sub Btn_Reset_GotFocus(sender As Object, e As EventArgs) Handles Btn_Reset.GotFocus

    End Sub

    Private Sub Status_GotFocus(sender As Object, e As EventArgs) Handles Status.GotFocus
        Me.Category.SelectedIndex = -1
    End Sub

    Private Sub Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status.SelectedIndexChanged

    End Sub

End Class
