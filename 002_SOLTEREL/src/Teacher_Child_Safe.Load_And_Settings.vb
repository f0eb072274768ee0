' Builds a form that picks a compliance type and then fills every dependent list, grid and field
' for it. On load, Setup_Form_Settings fills the Project combo from the database, restores a saved
' position and passes the selected id through the shared current_compliance to setup_compliance.
' setup_compliance reloads the risk, status, review, incident, procedure, event and comment
' choices with queries filtered by that id, then blanks the record fields. It resets change to 0.
' On closing, the current person's record is saved only when change is -1.
Partial Public Class Teacher_Child_Safe
    Inherits System.Windows.Forms.Form

    Private WithEvents Audit2 As DataGridView
    Private WithEvents Audit1 As DataGridView

    Dim compliance_loaded As Integer = -1
    ''' <summary>
    ''' Starts at -1 and is passed to Save_Record when the form closes.
    ''' </summary>
    Dim Current_person_id As Integer = -1
    ''' <summary>
    ''' Bounds 0 to 11 give twelve elements.
    ''' </summary>
    Dim security_level(11) As Integer

    Private Sub Teacher_Child_Safe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' setup_compliance sets change to 0, so a save happens only if change is set to -1 again
        ' after the last compliance reload.
        If change = -1 Then
            Save_Record(Current_person_id)
        End If
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Private Sub Teacher_Child_Safe_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        'Turn off MDI Auto Scale
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        'Turn on MDI Auto Scale
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Teacher_Child_Safe_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LoadHelp(Me)
        Change_To_Arial_10_Font(Me.Procedure)
        ' For example, a title "Child Safe" becomes "Child Safe (Teacher = X)" when PassA is "X".
        Text = Text + " (Teacher = " + PassA + ")"

        Call Setup_Form_Settings()
        ' The flags combo is filled after Setup_Form_Settings, so setup_compliance's reset of
        ' flags.SelectedIndex acts on an empty list at load time. It ends with five entries, the
        ' blank one first, all carrying id -1.
        ComboBuild(flags, "", -1)
        ComboBuild(flags, "Risk Rating", -1)
        ComboBuild(flags, "Current Status", -1)
        ComboBuild(flags, "Review", -1)
        ComboBuild(flags, "Incident Status", -1)
    End Sub


    Sub Setup_Form_Settings()

        'Load list of different compliance 
        OpenSV("qry_careplus_load_compliance")
        ' MaxRowSV is the last row index, so the loop is inclusive.
        For record As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("compliance", record), ViewSV("compliance_id", record))
        Next record

        ' Stays -1 when no compliance types load. In that case Project.SelectedIndex is -1 and
        ' setup_compliance returns at once.
        current_compliance = -1
        'setup current compliance, if exist
        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(3, Project)
            ' The selected item's id becomes the filter for every query in setup_compliance.
            current_compliance = ComboItemD(Project, Project.SelectedIndex)
        End If

        Call setup_compliance()


    End Sub

    Sub setup_compliance()

        ' With nothing selected, all lists and fields keep their previous contents.
        If Project.SelectedIndex = -1 Then Exit Sub 'No selection 2/1/17

        'clear all comboboxes
        Risk.Items.Clear()
        Status.Items.Clear()
        Review.Items.Clear()
        incident_status_combo.Items.Clear()
        Procedure.Items.Clear()
        CarePlus_event.Rows.Clear()
        CarePlus_comment.Rows.Clear()

        ' The id is joined straight into each SQL string, for example "... WHERE
        ' [compliance_id]=3;".
        Dim compliance As Integer = current_compliance


        'Load Risk based on compliance 
        ComboBuild(Risk, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ComboBuild(Risk, ViewSV("risk", record), ViewSV("risk_id", record))
        Next record

        'Load Status based on compliance 
        ComboBuild(Status, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ComboBuild(Status, ViewSV("status", record), ViewSV("status_id", record))
        Next record

        'Load Review based on compliance 
        ComboBuild(Review, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ComboBuild(Review, ViewSV("reviews", record), ViewSV("reviews_id", record))
        Next record

        'Load incident status based on compliance 
        ComboBuild(incident_status_combo, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ComboBuild(incident_status_combo, ViewSV("Incident", record), ViewSV("incident_id", record))
        Next record

        'preset combobox to default
        If Risk.Items.Count > 0 Then
            Risk.SelectedIndex = 0
        End If

        'preset combobox to default
        If Status.Items.Count > 0 Then
            Status.SelectedIndex = 0
        End If

        'preset combobox to default
        If Review.Items.Count > 0 Then
            Review.SelectedIndex = 0
        End If

        'load procedure


        OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ListBuild(Procedure, ViewSV("procedure1", record), ViewSV("procedure_id", record))
        Next record

        'load event 

        OpenSV("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            ' Each row holds the text, a blank middle cell and the id in the third cell.
            CarePlus_event.Rows.Add(ViewSV("event", record), "", ViewSV("event_id", record))
        Next record


        'Load comment based on compliance 
        OpenSV("SELECT * FROM [qry_careplus_load_comment] WHERE [compliance_id]=" & compliance & ";")
        For record As Integer = 0 To MaxRowSV
            CarePlus_comment.Rows.Add(ViewSV("comment", record), "", ViewSV("comment_id", record))
        Next record

        'reset flags
        Notes.Text = ""
        ' With change at 0, closing the form will not save unless a later edit sets change back to
        ' -1.
        Notes_Change = 0
        change = 0

        Application_records.Items.Clear()
        app_notes.Text = ""
        application_approved_by.Text = ""
        app_notes.Text = ""
        Approval.Text = ""

        referee_records.Items.Clear()
        referee_given.Text = ""
        referee_surname.Text = ""
        referee_phone.Text = ""
        referee_address.Text = ""
        referee_note.Text = ""

        incident_records.Items.Clear()
        incident_time.Text = ""
        incident_recorded.Text = ""
        incident_recorded_time.Text = ""
        incident_recorded_by.Text = ""
        incident_investagated.Text = ""
        incident_reported.Text = ""
        incident_people.Text = ""
        incident_conclusion.Text = ""
        incident_status.Text = ""
        Audit2.Rows.Clear()
        ' Clears the flags choice so no category from an earlier record stays selected.
        flags.SelectedIndex = -1

        CarePlus_event.ClearSelection()
        CarePlus_comment.ClearSelection()
        Procedure.SelectedIndex = -1

        ' The record lists were just emptied, so editing stays disabled until something is chosen
        ' again.
        btn_Edit_Incident.Enabled = False
        btn_Edit_Referee.Enabled = False
        btn_Edit_Application.Enabled = False

    End Sub

End Class
