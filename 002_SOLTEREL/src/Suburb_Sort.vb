''' <summary>
''' Lets the user pick a sort and reports it through the shared values pass1 and pass2: any close
''' sets pass2, but only cancelling sets pass1, to -1.
''' </summary>
Public Class Suburb_Sort
    Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Suburb_Sort_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, cancel included, so pass2 is always set: 1 when suburb is checked,
        ' 2 otherwise.
        If suburb.Checked = True Then
            pass2 = 1
        Else
            pass2 = 2
        End If
    End Sub
    Private Sub Suburb_Sort_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    Private Sub Suburb_Sort_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
    Private Sub Btn_cancel_Click(sender As Object, e As EventArgs) Handles Btn_cancel.Click
        pass1 = -1
        Close()
    End Sub

    Private Sub Btn_sorted_Click(sender As Object, e As EventArgs) Handles Btn_sorted.Click
        Close()
    End Sub
End Class
