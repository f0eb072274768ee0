''' <summary>
''' Dialog that, after the user confirms, deletes Lock.dat under Global_Path and reports the result
''' in pass1. pass1 is -1 when the lock is gone or was never there, and 0 when deletion failed or
''' Btn_Close was pressed; answering No keeps the form open and leaves pass1 unchanged.
''' </summary>
Public Class Unlock_Global_Lock
    Private Sub Unlock_Lock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Unlock_Lock_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()
        ' Turns auto-scaling off before the designer builds the controls; their fonts are then
        ' shrunk after InitializeComponent.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_unlock_Click(sender As Object, e As EventArgs) Handles Btn_unlock.Click
        Dim file_to_unlock As String
        If MsgBox("Please confirm that no other user is currently using Pastoral Care on the network and that you wish to remove the lock and enter Pastoral Care", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
        Else

            ' Set before the delete, so a lock file that is already missing also counts as
            ' unlocked.
            pass1 = -1
            Try
                file_to_unlock = Global_Path & "Lock.dat"
                If IO.File.Exists(file_to_unlock) Then
                    IO.File.Delete(file_to_unlock)
                End If
            Catch ex As Exception

                pass1 = 0

                MsgBox("Unable to remove the lock, it is suggested you confirm no other user is on the network using Pastoral Care as well as rebooting this computer then try removing the lock again", MsgBoxStyle.Information, Pc)
            End Try
            Me.Close()

        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        pass1 = 0

        Me.Close()
    End Sub

    Private Sub Unlock_Global_Lock_Shown(sender As System.Object, e As System.EventArgs) _
   Handles MyBase.Shown


        ' Keeps the dialog above other windows.
        Me.TopMost = True
    End Sub

End Class
