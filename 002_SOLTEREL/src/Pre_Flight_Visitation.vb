''' <summary>
''' A dialog that collects visitation report options and passes them on through shared variables
''' rather than a return value. Loading sets Pre_Flight_Visitation_active. OK requires at least one
''' of Completed, Request or Notes to be checked. It then stores the date range, table order and
''' include flags, sets Activate_Visitation_lables and closes. Cancel sets pass2 and closes without
''' storing options. The checkbox handlers enable the date pickers only while date filtering is on,
''' and the pre and post note options only while Completed is checked.
''' </summary>
Public Class Pre_Flight_Visitation

    Private Sub Visitation_option_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Public Sub New()
' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after it, so
' the designer setup sits between the two scaling calls; keep that order.
Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub Visitation_option_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Pre_Flight_Visitation_active = -1

    End Sub
    Private Sub Btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ok.Click

        'check that one of visit items is selected
        If Visit_Completed.Checked = False And visit_request.Checked = False And Visit_Notes.Checked = False Then
            MsgBox("Please select either the Completed, Request or Notes for visitation before creating this report", MsgBoxStyle.Information, Pc)
            ' Leaving here stores no options and keeps the form open, so the user can correct the
            ' selection.
            Exit Sub
        End If

        If Date_filtering.Checked = True Then
            Visit_Report_lower_Date = Date_From.Value
            Visit_Report_Upper_Date = Date_To.Value
            ' Only the filtered branch passes the two dates to Fix_actual_Dates; the unfiltered
            ' branch stores empty strings instead.
            Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)

        Else
            Visit_Report_lower_Date = ""
            Visit_Report_Upper_Date = ""
        End If
        ' If none of op1, Op2 or Op3 is checked, Visit_Report_Table_order keeps whatever value it
        ' already had.
        If op1.Checked = True Then Visit_Report_Table_order = 0
        If Op2.Checked = True Then Visit_Report_Table_order = 1
        If Op3.Checked = True Then Visit_Report_Table_order = 2


        ' The pre and post flags are read even while their boxes are disabled, so a box left
        ' checked before Completed was cleared still sets its flag.
        If Pre.Checked = True Then
            pre_visit_notes = True
        Else
            pre_visit_notes = False
        End If

        If post_notes.Checked = True Then
            post_visit_notes = True
        Else
            post_visit_notes = False
        End If

        If Visit_Notes.Checked = True Then
            Include_visit_Notes = True
        Else
            Include_visit_Notes = False
        End If
        If Visit_Completed.Checked = True Then
            Include_visit_Completed = True
        Else
            Include_visit_Completed = False
        End If
        If visit_request.Checked = True Then
            Include_visit_Request = -1
        Else
            Include_visit_Request = False
        End If
        If Display_mode.Checked = True Then
            Include_visit_all_families = True
        Else
            Include_visit_all_families = False
        End If

        ' This is set only on the OK path, after every option has been stored.
        Activate_Visitation_lables = True
        Close()

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        ' Cancel leaves Activate_Visitation_lables and all stored options unchanged.
        pass2 = True : Close()
    End Sub

    Private Sub Date_filtering_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_filtering.CheckedChanged
        If Date_filtering.Checked = True Then
            Date_From.Enabled = True
            Date_To.Enabled = True
            Label2.Enabled = True
        Else
            Date_From.Enabled = False
            Date_To.Enabled = False
            Label2.Enabled = False
        End If
    End Sub

    Private Sub Pre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pre.CheckedChanged
    End Sub

    Private Sub Visit_Completed_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Visit_Completed.CheckedChanged
        If Visit_Completed.Checked = True Then
            Pre.Enabled = True
            post_notes.Enabled = True
        Else
            Pre.Enabled = False
            post_notes.Enabled = False
        End If
    End Sub
End Class
