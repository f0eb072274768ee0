''' <summary>
''' Dialog that gathers pre-flight event report options into shared variables. OK stores the chosen
''' date range, or empty strings when filtering is off, plus a table order index from 0 to 2, then
''' closes. Cancel sets pass2 and closes. Loading the form sets Pre_Flight_Dates_active.
''' </summary>
Public Class Pre_Flight_Event_Dates
    Private Sub Visitation_option_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Sub New()
        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' The two scaling calls bracket InitializeComponent: one runs before the controls are
        ' built and one after.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Visitation_option_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pre_Flight_Dates_active = True
    End Sub
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        If Date_filtering.Checked = True Then
            Event_Report_lower_Date = Date_From.Value
            Event_Report_Upper_Date = Date_To.Value
            ' The range is passed to Fix_actual_Dates only after both bounds are stored.
            Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)
        Else
            Event_Report_lower_Date = ""
            Event_Report_Upper_Date = ""
        End If

        ' If no option is checked, the earlier order value stays.
        If op1.Checked = True Then Event_Report_Table_order = 0
        If Op2.Checked = True Then Event_Report_Table_order = 1
        If Op3.Checked = True Then Event_Report_Table_order = 2

        Close()
    End Sub
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = True
        Close()
    End Sub

    ''' <summary>
    ''' Keeps both date pickers and their label enabled only while date filtering is checked.
    ''' </summary>
    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        If Date_filtering.Checked = True Then
            Date_From.Enabled = True
            Date_To.Enabled = True
            Label6.Enabled = True
        Else
            Date_From.Enabled = False
            Date_To.Enabled = False
            Label6.Enabled = False
        End If
    End Sub
End Class
