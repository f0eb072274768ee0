Public Class PreFlight_Statistics_Filters

    Dim compliance_id As Integer

    ' Ensure the form is only loaded once
    Dim loaded As Integer

    Dim Full_view As Integer

    'General Events
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        'Accept the filters
        Close()
    End Sub

    Private Sub PreFlight_Filters_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'Enable Help Key
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Sub New()
        ' This call is required by the designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub PreFlight_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            ' The Shown handler sets loaded to -1, so only the first Load fills the lists. Every
            ' later Load takes the Else branch, which just refreshes the date button image and
            ' keeps the user's selections.
            If loaded = 0 Then

                'Reset the date selection form if flagged
                If CarePlus_Dates_Active = -1 Then
                    ' Disposing the default instance means the next use of PreFlight_Date_Filters
                    ' builds a fresh form, so earlier date choices are dropped. The flag goes back
                    ' to 0 so the button shows no dates.
                    PreFlight_Date_Filters.Dispose()
                    CarePlus_Dates_Active = 0
                End If

            Else
                'Dates Active Set
                If CarePlus_Dates_Active = 0 Then

                    'Dates Not Used
                    Btn_filter.Image = My.Resources.Dates_None
                Else
                    'Dates Used
                    Btn_filter.Image = My.Resources.Dates_Active
                End If

                ' This skips the help setup and list population on re-entry, so the combos are not
                ' rebuilt and their selections survive.
                Exit Sub
            End If

            'Load the form help text
            Help_Setup.LoadHelp(Me)

            'Load the access module
            Access_CarePlus_Filters = Me

            'Standardise the project font type for all projects
            Change_To_Arial_10_Font(Procedure)

            ' Populate Compliance Standards Combo Box in Main Form and also carries out set up tasks if just one parent record is present
            Setup_Compliane_and_filters()

        Catch ex As Exception

            Dim strValues As String

            strValues = ""

            'Load the error handling routine
            err("Child Safe PreFlight Load Statistics Report", ex, strValues, 0)

        End Try

    End Sub

    Public Sub Setup_Compliane_and_filters()

        'Open qry_careplus_load_compliance
        OpenSV("qry_careplus_load_compliance")

        'View Records
        For x = 0 To MaxRowSV

            'Compliance Combo
            ComboBuild(Project, ViewSV("compliance", x), ViewSV("compliance_id", x))

        Next

        'Retrieve last selected Compliance and position projects view to last project selected
        If Project.Items.Count > 0 Then
            ' Slot 3 must match the slot used by Save_Project_Position in
            ' Project_SelectedIndexChanged, or the last choice will not be restored.
            Retrieve_Project_Position(3, Project)
        End If

    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged

        'Enable the details, only if a project is selected
        If Project.SelectedIndex <> -1 Then

            'Save the current position of the selected combo list
            Save_Project_Position(3, Project)

            ' compliance_id is an Integer, so each filter query below gets it appended as plain
            ' digits.
            compliance_id = ComboItemD(Project, Project.SelectedIndex)

            'Load all collected Filters
            load_Filters()

        End If
    End Sub

    ''' <summary>
    ''' Each list is cleared first so items from a previously chosen compliance type do not pile up.
    ''' Procedure gets no placeholder item and starts with nothing checked.
    ''' </summary>
    Sub load_Filters()

        'Setup filters
        If Project.SelectedIndex <> -1 Then

            'Clear All Lists
            Risk.Items.Clear()
            Status.Items.Clear()
            Review.Items.Clear()
            incident_status_combo.Items.Clear()
            Procedure.Items.Clear()

            'RISK
            ComboBuild(Risk, "No Selection", 0)

            'Open qry_careplus_load_risk
            OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" + compliance_id.ToString + ";")

            'View Records
            For x = 0 To MaxRowSV

                'Load Combos
                ComboBuild(Risk, ViewSV("risk", x), ViewSV("risk_id", x))
            Next

            'STATUS
            ComboBuild(Status, "No Selection", 0)

            'Open qry_careplus_load_status
            OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" + compliance_id.ToString + ";")

            'View Records
            For x = 0 To MaxRowSV

                'Status Combo
                ComboBuild(Status, ViewSV("status", x), ViewSV("status_id", x))
            Next

            'REVIEW
            ComboBuild(Review, "No Selection", 0)

            'Open qry_careplus_load_reviews
            OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" + compliance_id.ToString + ";")

            'View Records
            For x = 0 To MaxRowSV

                'Review Combo
                ComboBuild(Review, ViewSV("reviews", x), ViewSV("reviews_id", x))
            Next

            'INCIDENT STATUS
            ComboBuild(incident_status_combo, "No Selection", 0)

            'Open qry_careplus_load_incident
            OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" + compliance_id.ToString + ";")

            'View Records
            For x = 0 To MaxRowSV

                'Incident Status Combo
                ComboBuild(incident_status_combo, ViewSV("Incident", x), ViewSV("incident_id", x))
            Next

            'Set defaults
            Risk.SelectedIndex = 0
            ' Index 0 is always the "No Selection" item with id 0, added before the query rows.
            ' These assignments therefore succeed even when a query returns no rows.
            Status.SelectedIndex = 0
            Review.SelectedIndex = 0
            incident_status_combo.SelectedIndex = 0

            'PROCEDURE
            'Open qry_careplus_load_procedure
            OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" + compliance_id.ToString + ";")
            'View Records
            For x = 0 To MaxRowSV

                CommonClass.ListBuild(Procedure, ViewSV("procedure1", x), ViewSV("procedure_id", x))
            Next

        End If


    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        LoadHelpButton(Tag)

    End Sub

    Private Sub Btn_filter_Click(sender As Object, e As EventArgs) Handles Btn_filter.Click

        'Open main user statistics date selection screen
        PreFlight_Date_Filters.ShowDialog()

        Top_Window(Me)

        'Show whether dates are in use
        If CarePlus_Dates_Active = 0 Then

            'Dates Not Used
            Btn_filter.Image = My.Resources.Dates_None
        Else
            'Dates Used
            Btn_filter.Image = My.Resources.Dates_Active
        End If

    End Sub

    ''' <summary>
    ''' Cancel sets pass1 to -1 before closing, while Continue closes without touching it. The
    ''' caller can only tell the two apart by pass1.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        'Cancel the report
        pass1 = -1

        Close()

    End Sub

    Private Sub Procedure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Procedure.SelectedIndexChanged

    End Sub

    Private Sub custom_personal_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PreFlight_Standard_Report_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Only run this once when form loads
        loaded = -1

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Panel1 starts disabled in the designer, so its filters stay off until this box is ticked.
    ''' Unticking it keeps their current selections.
    ''' </summary>
    Private Sub CarePlus_Filters_CheckedChanged(sender As Object, e As EventArgs) Handles CarePlus_Filters.CheckedChanged
        If CarePlus_Filters.Checked = True Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
    End Sub

End Class
