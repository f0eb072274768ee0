''' <summary>
''' Shows the entries held in Global_listbox and reports the user's choice through pass1: continue
''' and a successful unlock set it to 0, return sets it to -1. Unlock writes 0 into the lock column
''' of every row of TBL_Sign_Class and saves before closing.
''' </summary>
Public Class Sign_In_Out_Lock
    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub btn_Return_Click(sender As Object, e As EventArgs) Handles btn_Return.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Sign_In_Out_Lock_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Sign_In_Out_Lock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lb As Integer
        For lb = 0 To Global_listbox.Items.Count - 1
            ' Copies each entry's description, in list order, into Locked.
            Locked.Items.Add(ListDesc(Global_listbox, lb))
        Next
    End Sub

    Private Sub Btn_Unlock_Click(sender As Object, e As EventArgs) Handles Btn_Unlock.Click
        Dim sr As Integer

        OpenSE("TBL_Sign_Class")
        ' MaxRowSE is an inclusive upper bound, so the loop covers every row from 0 up to it.
        For sr = 0 To MaxRowSE
            EditSE("lock", sr, 0)
        Next
        Try
            SaveSE()
        Catch ex As Exception
            MsgBox("The Locks could not be removed" + Carriage_R_D + ex.Message, MsgBoxStyle.Critical, Pc)
            ' On a failed save the form stays open and pass1 is left unchanged.
            Exit Sub
        End Try

        MsgBox("All previous Locks have been removed" + Carriage_R_D + "Pastoral Care will now continue loading the Classes while putting on the network locks for this current session you are in", MsgBoxStyle.Information, Pc)
        pass1 = 0
        Me.Close()
    End Sub
End Class
