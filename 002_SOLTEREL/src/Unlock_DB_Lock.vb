''' <summary>
''' A confirmation dialog that deletes lock.dat in Church_Path once the user confirms that no one
''' else on the network is using the program. It reports back through the shared pass1: True after a
''' confirmed removal, and 0 if the deletion throws or Close is clicked. Answering No leaves pass1
''' unchanged and keeps the form open. The constructor wraps InitializeComponent between the two
''' Scale_Mode calls. The form is set topmost when shown and disposes itself when closing.
''' </summary>
Public Class Unlock_DB_Lock

  Private Sub Unlock_Lock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Call Me.Dispose()
  End Sub

  Private Sub Unlock_Lock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    
  End Sub


  Sub New()
    Scale_Mode_Auto_Set(Me)
    ' This call is required by the designer.
    InitializeComponent()
    Scale_Mode_Rescale_Set(Me)
    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub Btn_unlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_unlock.Click
    If MsgBox("Please confirm that no other user is currently using Pastoral Care on the network and that you wish to remove the lock and enter Pastoral Care", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) <> vbNo Then
      pass1 = True
      Try
        If IO.File.Exists(Church_Path & "lock.dat") Then IO.File.Delete(Church_Path & "lock.dat")
      Catch ex As Exception
        pass1 = 0
        MsgBox("Unable to remove the lock, it is suggested you confirm no other user is on the network using Pastoral Care as well as rebooting this computer then try removing the lock again", MsgBoxStyle.Information, Pc)
      End Try
      Call Me.Close()
    End If
  End Sub

  Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
    pass1 = 0
    Call Me.Close()
  End Sub

  Private Sub Unlock_DB_Lock_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    Me.TopMost = True

  End Sub
End Class
