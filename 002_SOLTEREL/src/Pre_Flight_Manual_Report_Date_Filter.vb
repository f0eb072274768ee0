''' <summary>
''' Lets the user pick which of four date ranges (in, Fm, visit, event) apply to a pre-flight manual
''' report. On load it sets Pre_Flight_Manual_Report_Date_Options and enables each range's panel
''' only when its pass flag is set. Each range's checkbox turns its own From/To pickers and label on
''' or off. OK stores in Manual_Dates_Active whether any range is checked, then closes the form.
''' </summary>
Public Class Pre_Flight_Manual_Report_Date_Filter
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' Manual filtering for dates
        Manual_Dates_Active = 0
        If Me.Date_filtering_in.Checked = True Then Manual_Dates_Active = True
        If Me.Date_filtering_Fm.Checked = True Then Manual_Dates_Active = True
        If Me.Date_filtering_visit.Checked = True Then Manual_Dates_Active = True
        If Me.Date_filtering_event.Checked = True Then Manual_Dates_Active = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each CheckedChanged handler ties one checkbox to its own numbered controls: in uses
    ''' From1/To1, Fm uses 2, event uses 3 and visit uses 4.
    ''' </summary>
    Private Sub Date_filtering_in_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_in.CheckedChanged
        If Me.Date_filtering_in.Checked = True Then
            Me.Date_From1.Enabled = True
            Me.Date_To1.Enabled = True
            Me.Label2.Enabled = True
        Else
            Me.Date_From1.Enabled = False
            Me.Date_To1.Enabled = False
            Me.Label2.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_Fm_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_Fm.CheckedChanged
        If Me.Date_filtering_Fm.Checked = True Then
            Me.Date_From2.Enabled = True
            Me.Date_To2.Enabled = True
            Me.Label3.Enabled = True
        Else
            Me.Date_From2.Enabled = False
            Me.Date_To2.Enabled = False
            Me.Label3.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_event_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_event.CheckedChanged
        If Me.Date_filtering_event.Checked = True Then
            Me.Date_From3.Enabled = True
            Me.Date_To3.Enabled = True
            Me.Label6.Enabled = True
        Else
            Me.Date_From3.Enabled = False
            Me.Date_To3.Enabled = False
            Me.Label6.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_visit_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering_visit.CheckedChanged
        If Me.Date_filtering_visit.Checked = True Then
            Me.Date_From4.Enabled = True
            Me.Date_To4.Enabled = True
            Me.Label4.Enabled = True
        Else
            Me.Date_From4.Enabled = False
            Me.Date_To4.Enabled = False
            Me.Label4.Enabled = False
        End If
    End Sub

    Public Sub New()
        ' Auto scaling is set before InitializeComponent creates the controls and rescaling after,
        ' so these three calls must stay in this order.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Manual_Report_Date_Filter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This flag is set on every load, whatever the pass flags are.
        Pre_Flight_Manual_Report_Date_Options = True ' set active

        ' The pass flags are not in panel order: pass1 is visit, pass2 is in, pass3 is Fm and
        ' pass4 is events. A disabled panel keeps the user from toggling that range's checkbox.
        If pass1 = True Then
            Me.visit_panel.Enabled = True
        Else
            Me.visit_panel.Enabled = False
        End If

        If pass2 = True Then
            Me.in_panel.Enabled = True
        Else
            Me.in_panel.Enabled = False
        End If

        If pass3 = True Then
            Me.fm_panel.Enabled = True
        Else
            Me.fm_panel.Enabled = False
        End If

        If pass4 = True Then
            Me.events_panel.Enabled = True
        Else
            Me.events_panel.Enabled = False
        End If

    End Sub
End Class
