''' <summary>
''' A dialog that collects the options for an expired-event report: a compliance, an event, a number
''' of days and optional filters. Load sets the date-filter button icon from CarePlus_Dates_Active,
''' stores this form in Access_CarePlus_Expired_Event and fills the compliance combo. Selecting a
''' compliance saves its position and calls load_Filters, which refills the risk, status, review,
''' incident, procedure and event lists for that compliance. Process closes the form only after a
''' compliance, an event and a positive day count are chosen. Cancel sets pass1 to -1 before
''' closing.
''' </summary>
Public Class Preflight_Expired_Events
    ''' <summary>
    ''' Holds the item data of the selected compliance, set in Project_SelectedIndexChanged; every
    ''' filter query in load_Filters is keyed on it.
    ''' </summary>
    Dim compliance_id As Integer
    Dim loaded As Integer
    Private Sub Preflight_Expired_Events_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '*********CePlus Dates Icon Controls***********
            If CarePlus_Dates_Active = 0 Then
                Btn_filter.Image = My.Resources.Dates_None
            Else
                Btn_filter.Image = My.Resources.Dates_Active
            End If

            '********* Only load box once*********

            If loaded = 0 Then
                ' On the first load, a flag of -1 disposes the date filter form and resets the
                ' flag to 0 before setup runs.
                If CarePlus_Dates_Active = -1 Then
                    PreFlight_Date_Filters.Dispose()
                    CarePlus_Dates_Active = 0
                End If
            Else
                '*********CePlus Dates Icon Controls***********
                If CarePlus_Dates_Active = 0 Then
                    Btn_filter.Image = My.Resources.Dates_None
                Else
                    Btn_filter.Image = My.Resources.Dates_Active
                End If

                ' When loaded is nonzero, only the icon is refreshed and setup is skipped, so the
                ' combos keep their contents.
                Exit Sub
            End If

            ' The reference is stored before the lists are built.
            Access_CarePlus_Expired_Event = Me

            Change_To_Arial_10_Font(Procedure)
            Setup_Compliane_and_filters()

        Catch ex As Exception
            ' Any failure during setup is passed to err under the report's title instead of
            ' stopping the form.
            err("Child Safe PreFlight Expired Event Report", ex, "", 0)

        End Try
    End Sub

    Sub Setup_Compliane_and_filters()
        '*********   Loop through all compliance  ***************

        OpenSV("qry_careplus_load_compliance")
        ' MaxRowSV is used as the last row index, so the loop includes it; each compliance name is
        ' added with its id as item data.
        For x = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("compliance", x), ViewSV("compliance_id", x))
        Next
        ' Position slot 3 is the same slot that Project_SelectedIndexChanged saves to, so the last
        ' chosen compliance can be restored.
        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(3, Project)
        End If

    End Sub
    ''' <summary>
    ''' Scaling mode must be set before InitializeComponent and the rescale after it, so the
    ''' controls exist when they are rescaled.
    ''' </summary>
    Sub New()
        ' Set the DPI scaling mode automatically before initializing components
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Initialize scaling objects after components are initialized
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Process leaves pass1 unchanged, so -1 here is what marks a cancelled run.
        pass1 = -1

        Me.Close()
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        '       *****************      Check for Project ****************
        If Project.SelectedIndex = -1 Then
            MsgBox("Before running this report you need to choose which Compliance you are running", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        '       *****************      Check for Event ****************
        If event_in_1.SelectedIndex = -1 Then
            MsgBox("Before running this report you need to choose which Event you are running", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' Val gives 0 for blank or non-numeric text, so "" and "0" are rejected while "5" passes.
        If Val(days_text_1.Text) < 1 Then
            MsgBox("Please choose an Expiring Date greater than zero days", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds every filter list for the current compliance_id; the lists are cleared first so
    ''' entries from a previous compliance do not pile up.
    ''' </summary>
    Sub load_Filters()
        Dim eve As Integer

        If Project.SelectedIndex = -1 Then Exit Sub

        Risk.Items.Clear()
        Status.Items.Clear()
        Review.Items.Clear()
        incident_status_combo.Items.Clear()
        Procedure.Items.Clear()

        '       *********************  Risk rating filter **********************
        ComboBuild(Risk, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & compliance_id & ";")
        For r = 0 To MaxRowSV
            ComboBuild(Risk, ViewSV("risk", r), ViewSV("risk_id", r))
        Next

        '       *********************  Current Plan Status filter **********************
        ComboBuild(Status, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & compliance_id & ";")
        For r = 0 To MaxRowSV
            ComboBuild(Status, ViewSV("status", r), ViewSV("status_id", r))
        Next

        '       *********************  Review Status filter **********************
        ComboBuild(Review, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & compliance_id & ";")
        For r = 0 To MaxRowSV
            ComboBuild(Review, ViewSV("reviews", r), ViewSV("reviews_id", r))
        Next

        '       *********************  Incident Status filter **********************
        ComboBuild(incident_status_combo, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & compliance_id & ";")
        For r = 0 To MaxRowSV
            ComboBuild(incident_status_combo, ViewSV("Incident", r), ViewSV("incident_id", r))
        Next

        '       *********************  Default the filters to No Selection **********************

        If Risk.Items.Count > 0 Then Risk.SelectedIndex = 0
        ' The "No Selection" item was added first with id 0, so index 0 defaults each filter to no
        ' filtering.
        If Status.Items.Count > 0 Then Status.SelectedIndex = 0
        If Review.Items.Count > 0 Then Review.SelectedIndex = 0
        If incident_status_combo.Items.Count > 0 Then incident_status_combo.SelectedIndex = 0

        '       *********************  Procedure filter **********************

        OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & compliance_id & ";")
        For r = 0 To MaxRowSV
            ' Procedure is filled with ListBuild and gets no "No Selection" entry.
            ListBuild(Procedure, ViewSV("procedure1", r), ViewSV("procedure_id", r))
        Next

        If Project.SelectedIndex > -1 Then

            event_in_1.Items.Clear()
            ' The event list is keyed on the value ComboItemD returns for index -1, not on
            ' compliance_id, and is read through the separate OpenSV2 and MaxRowSV2 result.
            eve = CInt(ComboItemD(Project, -1))

            OpenSV2("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & eve & ";")
            For x = 0 To MaxRowSV2
                ComboBuild(event_in_1, ViewSV2("event", x), ViewSV2("event_id", x))
            Next

            ' Choosing the first event by default lets the event check in Process pass whenever
            ' events exist.
            If event_in_1.Items.Count > 0 Then event_in_1.SelectedIndex = 0
        End If

    End Sub
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If Project.SelectedIndex = -1 Then Exit Sub
        ' The position is saved before the lists reload, so it is kept even if loading fails.
        Save_Project_Position(3, Project)

        compliance_id = CInt(ComboItemD(Project, Project.SelectedIndex))
        load_Filters()

    End Sub

    Private Sub CarePlus_Filters_CheckedChanged(sender As Object, e As EventArgs) Handles CarePlus_Filters.CheckedChanged
        If CarePlus_Filters.Checked = True Then
            ' The filter controls can be used only while the box is ticked.
            Filter_panel.Enabled = True
        Else
            Filter_panel.Enabled = False
        End If
    End Sub

    Private Sub Btn_filter_Click(sender As Object, e As EventArgs) Handles Btn_filter.Click
        ' The dialog is modal, so the icon is refreshed from CarePlus_Dates_Active only after it
        ' closes.
        PreFlight_Date_Filters.ShowDialog()
        If CarePlus_Dates_Active = 0 Then
            Btn_filter.Image = My.Resources.Dates_None
        Else
            Btn_filter.Image = My.Resources.Dates_Active
        End If
    End Sub

    Private Sub days_text_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles days_text_1.KeyPress
        ' Keystrokes are screened by Numbers_Only, which keeps the day count numeric for the Val
        ' check in Process.
        Numbers_Only(e, 0)
    End Sub

    Private Sub days_text_1_TextChanged(sender As Object, e As EventArgs) Handles days_text_1.TextChanged

    End Sub

End Class
