''' <summary>
''' A modal-style form where the user picks which of four date categories to filter by. Each
''' checkbox enables or disables its own panel of date entries. On load, the form marks the date
''' filter as active, stores itself in a shared variable, and disables each category whose
''' Global_pass1 entry is zero. The close button sets CarePlus_Dates_Active from the checkbox states
''' before closing.
''' </summary>
Public Class PreFlight_Date_Filters
    '
    ' Date filtering by form entries
    '
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Reset first so the flag stays zero when no category is ticked; any one ticked box sets
        ' it to all bits set, and later checks never clear it.
        CarePlus_Dates_Active = 0

        If Date_Application.Checked Then CarePlus_Dates_Active = &HFFFFFFFF
        If Date_Referee.Checked Then CarePlus_Dates_Active = &HFFFFFFFF
        If Date_Incident.Checked Then CarePlus_Dates_Active = &HFFFFFFFF
        If Date_Event.Checked Then CarePlus_Dates_Active = &HFFFFFFFF

        Me.Close()
    End Sub

    Private Sub Date_Application_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Application.CheckedChanged
        ' The panel follows its checkbox, so that category's date entries can be edited only while
        ' it is selected; the other three handlers repeat this pattern.
        If Date_Application.Checked Then
            Application_panel.Enabled = True
        Else
            Application_panel.Enabled = False
        End If
    End Sub

    Private Sub Date_Referee_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Referee.CheckedChanged
        If Date_Referee.Checked Then
            Referee_panel.Enabled = True
        Else
            Referee_panel.Enabled = False
        End If
    End Sub

    Private Sub Date_Incident_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Incident.CheckedChanged
        If Date_Incident.Checked Then
            Incident_panel.Enabled = True
        Else
            Incident_panel.Enabled = False
        End If
    End Sub

    Private Sub Date_Event_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Event.CheckedChanged
        If Date_Event.Checked Then
            Event_panel.Enabled = True
        Else
            Event_panel.Enabled = False
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PreFlight_Date_Filters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Publishes this instance through a shared variable while the filter form is loaded.
        CarePlus_Date_Filter_Active = &HFFFFFFFF
        Access_CarePlus_Date_Filter = Me

        ' Indices 1 to 4 of Global_pass1 gate the four categories in order; a zero disables that
        ' checkbox but leaves its panel state unchanged.
        If Global_pass1(1) = 0 Then
            Date_Application.Enabled = False
        End If

        If Global_pass1(2) = 0 Then
            Date_Referee.Enabled = False
        End If

        If Global_pass1(3) = 0 Then
            Date_Incident.Enabled = False
        End If

        If Global_pass1(4) = 0 Then
            Date_Event.Enabled = False
        End If
    End Sub
End Class
