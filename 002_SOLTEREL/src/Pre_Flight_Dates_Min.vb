''' <summary>
''' Lets the user choose a From/To date range for one of two reports, picked by the shared pass3: 1
''' fills the In_date bounds and 2 fills the Fm_Date bounds. When filtering is checked, the picker
''' values are stored and passed to Fix_actual_Dates; otherwise both bounds are cleared to empty
''' strings. Cancel only sets pass2 to -1. Loading the form raises the Pre_Flight_Dates_Min_active
''' flag.
''' </summary>
Public Class Pre_Flight_Dates_Min

    Private Sub Visitation_option_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Sub New()

        ' This call is required by the designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set((Me))
    End Sub

    Private Sub Visitation_option_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Nothing in this form sets the flag back to False, since the closing handler is empty.
        Pre_Flight_Dates_Min_active = True
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' Any pass3 value other than 1 or 2 leaves every bound untouched, and OK just closes the
        ' form.
        If pass3 = 1 Then 'In Dates
            If Date_filtering.Checked Then
                In_date_Report_lower_Date = Date_From.Value
                In_date_Report_Upper_Date = Date_To.Value
                Call Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)
            Else
                ' Clearing both bounds keeps a range from an earlier OK from carrying over.
                In_date_Report_lower_Date = ""
                In_date_Report_Upper_Date = ""
            End If
        End If
        If pass3 = 2 Then
            If Date_filtering.Checked Then
                Fm_Date_Report_lower_Date = Date_From.Value
                Fm_Date_Report_Upper_Date = Date_To.Value
                Call Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)
            Else

                Fm_Date_Report_lower_Date = ""
                Fm_Date_Report_Upper_Date = ""
            End If
        End If

        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Cancel changes no date bound, so earlier values stay in place.
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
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

    Private Sub Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Date_From.ValueChanged

    End Sub

    Private Sub Date_To_ValueChanged(sender As Object, e As EventArgs) Handles Date_To.ValueChanged

    End Sub
End Class
