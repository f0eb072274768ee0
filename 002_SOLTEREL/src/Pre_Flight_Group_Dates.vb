''' <summary>
''' Dialog that writes the report's date filter and table-order choices into shared variables, which
''' it declares nowhere itself, then closes. On load it sets Pre_Flight_Dates_Group_active. OK
''' copies the chosen range and passes it to Fix_actual_Dates. Cancel sets pass2 and closes without
''' touching the report settings.
''' </summary>
Public Class Pre_Flight_Group_Dates

    Private Sub Visitation_option_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Visitation_option_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Pre_Flight_Dates_Group_active = True
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles Btn_ok.Click

        If Date_filtering.Checked Then
            Report_lower_Date = Date_From.Value
            Report_Upper_Date = Date_To.Value

            ' Fix_actual_Dates receives the range only after both bounds are copied.
            Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)

            ' The mode is 1 when Filter_In_Date is checked, 2 otherwise, and 0 when date filtering
            ' is off.
            If Filter_In_Date.Checked Then
                Report_Date_Mode = 1
            Else
                Report_Date_Mode = 2
            End If

        Else
            Report_Date_Mode = 0
            Report_lower_Date = ""
            Report_Upper_Date = ""
        End If

        ' If no option is checked, Report_Table_order keeps its earlier value. If several are
        ' checked, the last one tested wins.
        If op1.Checked Then
            Report_Table_order = 0
        End If
        If Op2.Checked Then
            Report_Table_order = 1
        End If

        If Op3.Checked Then
            Report_Table_order = 2
        End If

        If Op4.Checked Then
            Report_Table_order = 3
        End If

        If Op5.Checked Then
            Report_Table_order = 4
        End If
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        ' Only Cancel sets pass2, and OK leaves it unchanged.
        pass2 = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Panel1 is enabled exactly while date filtering is checked.
    ''' </summary>
    Private Sub Date_filtering_CheckedChanged(sender As Object, e As EventArgs) Handles Date_filtering.CheckedChanged
        If Date_filtering.Checked = True Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
    End Sub

End Class
