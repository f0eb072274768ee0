' Asks the user to confirm a new compliance date for a batch of asset items and reports the choice
' back through shared fields in Startup_Shutdown. On OK the picked date goes into PassA and pass1
' becomes 0. On Cancel pass1 becomes 1, so a caller reads 0 as apply.
Imports System.ComponentModel

Public Class Asset_Compliance_Change
    Private Sub Asset_Compliance_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Registry_Add_New_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Startup_Shutdown.pass1 = 1 ' reset, using 0 as an allocator if selected to apply them, any other number is negative
        Close()
    End Sub
    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Try
            ' The date comes from the start of the calendar selection and is formatted before it
            ' appears in the confirmation, which also shows the item count held in pass3.
            Startup_Shutdown.PassA = Common_Dates.Date_Short_Time(CStr(MonthView1.SelectionRange.Start))
            ' Answering No leaves the form open with pass1 unchanged, so another date can be
            ' picked.
            If MsgBox("Please confirm you wish to change " & Startup_Shutdown.pass3 & " Asset items Compliance Dates to " & Startup_Shutdown.PassA, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Startup_Shutdown.Pc) = MsgBoxResult.No Then Exit Sub
            Startup_Shutdown.pass1 = 0
            Close()
        Catch ex As Exception
            ' On an error the form still closes, leaving pass1 as it was before OK was pressed.
            Error_Control.err("Asset Add New Compliance Date", ex, "", 0)
            Close()
        End Try
    End Sub

    Private Sub MonthView1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthView1.DateChanged
    End Sub
End Class
