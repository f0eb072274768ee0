''' <summary>
''' Shows a clock for Sydney time, refreshed on each Timer1 tick, and lets the user add one extra
''' hour through the Compensate check box. The check box writes the shared pass1 value, which Load
''' reads back and the timer adds to its hour offset.
''' </summary>
Public Class Sms_Daylightsaving
    Dim loading As Integer
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim dst As Integer 'determine time
        Dim new_t_p As String, test1t As String
        Dim new_t_p1t As DateTime
        Dim sydney_day_st As Date
        Try
            sydney_day_st = Now.ToUniversalTime
            If TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now) = True Then
                dst = 1
            Else
                dst = 0
            End If
            ' The offset is 10 hours, plus 1 when the local machine is in daylight saving, plus
            ' pass1. For example, 02:00 UTC with dst 1 and pass1 0 gives 13:00, shown as 01:00:00
            ' PM.
            new_t_p1t = Date.Parse(sydney_day_st).AddHours(10 + dst + pass1) 'timezone for sydney
            new_t_p = new_t_p1t.ToString("hh:mm:ss tt") 'format out
            Time_Zone.Text = new_t_p
        Catch ex As Exception
            test1t = ""
            Err("Daylight Saving Timer", ex, test1t, 0)
        End Try
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Sms_Daylightsaving_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Sub New()

        Scale_Mode_Auto_Set(Me) ' Set up mode to Auto for refreshing form size.
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) ' Refresh form size.

    End Sub

    Private Sub Sms_Daylightsaving_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' While loading is -1, the Compensate handler exits early, so setting the box here does
        ' not write pass1 back.
        loading = -1
        If pass1 = 1 Then Compensate.Checked = True
        loading = 0
    End Sub

    Private Sub Compensate_CheckedChanged(sender As Object, e As EventArgs) Handles Compensate.CheckedChanged
        If loading = -1 Then Exit Sub
        If Compensate.Checked = True Then
            pass1 = 1 'Activate 
        Else
            pass1 = 0 'Deactivate 
        End If
    End Sub
End Class
