' A closable form that, on loading, replaces the shared Global_pass1 array with twelve entries
' (indexes 0 to 11), all set to -1. It uses the same constructor scaling order and
' dispose-on-close handling as the scheduler menu.
Imports System.Windows.Forms
Public Class ChildSafe_Security_Training

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub

    Private Sub CarePlus_Security_Training_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CarePlus_Security_Training_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim scan_position As Integer

        ' ReDim without Preserve drops the earlier contents, so values from a previous run never
        ' survive the load.
        ReDim Global_pass1(11)

        For scan_position = 0 To 11 Step 1
            Global_pass1(scan_position) = -1
        Next

    End Sub

End Class
