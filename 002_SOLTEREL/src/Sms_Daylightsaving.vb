' Shows a clock set 10 hours ahead of UTC, plus one hour while the local machine observes daylight
' saving and one more when the shared pass1 flag is 1. The Compensate box writes pass1, and Load
' sets the box from it.
Imports System.Math

Public Class Sms_Daylightsaving
    Private loading As Int32
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim utcTime = Now.ToUniversalTime
            Dim daylight As Int32

            If TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now) = True Then daylight = 1 Else daylight = 0

            ' For example, 02:00 UTC with daylight 1 and pass1 1 gives 15:00, shown as "03:00:00
            ' PM".
            Dim mytimeMel As DateTime = DateTime.Parse(utcTime).AddHours(10 + daylight + pass1)

            Dim ITEM_Time_Zone = mytimeMel.ToString("hh:mm:ss tt")
            Time_Zone.Text = ITEM_Time_Zone
        Catch ex As Exception
            Dim strline = ""
            Call err("Daylight Saving Timer", ex, strline, 0)
        End Try
    End Sub
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Sms_Daylightsaving_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Sms_Daylightsaving_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting loading to -1 keeps CheckedChanged from writing pass1 back while Load sets the
        ' box from it.
        loading = -1
        If pass1 = 1 Then Compensate.Checked = True
        loading = 0
    End Sub

    Private Sub Compensate_CheckedChanged(sender As Object, e As EventArgs) Handles Compensate.CheckedChanged
        If Not loading = -1 Then
            If Compensate.Checked = True Then
                pass1 = 1
            Else
                pass1 = 0
            End If
        End If
    End Sub
End Class
