' Stores the user's roll transfer choice in pass1, then closes and disposes the form.
Imports System.Windows.Forms

Public Class Roll_Transfer_Option

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' pass1 becomes 0 when option1 is checked and 1 for any other selection.
        If option1.Checked = True Then
            pass1 = 0
        Else
            pass1 = 1
        End If
        Close()
   
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' The value 2 marks cancellation and differs from both values that Btn_Close sets.
        pass1 = 2
        MsgBox("No roll records have been transferred as you have chosen to cancel this operation", MsgBoxStyle.Information, Pc)
        Close()
    
    End Sub


    Private Sub Roll_Transfer_Option_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dispose()

    End Sub

    Public Sub New()

        ' Scaling calls come before and after InitializeComponent, so they surround the creation
        ' of the designer's controls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)


    End Sub


    Private Sub Roll_Transfer_Option_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
