''' <summary>
''' Sets or clears the visit target for one family. It takes the label text from PassA, the current
''' target from pass1 and the id from pass2, and it puts the entered value back into pass1. On OK
''' every stored target row for the id is deleted, and a new one is added only for a value above
''' zero, so a blank or zero entry clears the target.
''' </summary>
Public Class Visitation_Target


    Dim surname_id As Integer

    Private Sub Vistation_Target_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Vistation_Target_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Doubling & stops the label from treating it as a mnemonic prefix, so a name like "A & B"
        ' shows as written.
        Dim result As String = Replace(PassA, "&", "&&")
        family_label.Text = (result)
        family_label.Text = "Target set for '" & result & "'"

        If pass1 > 0 Then
            Visit_Target.Text = pass1
        End If

        surname_id = pass2

    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click

        Try

            If Network = True Then
                ' On a network setup, if either check returns True the save is abandoned before
                ' anything is deleted.
                If confirm_file_not_locked_visitation(surname_id) = True Then Exit Sub
                If confirm_file_has_not_been_deleted(surname_id) = True Then Exit Sub
            End If

            OpenSE("SELECT * FROM [tbl_visitation_target] WHERE [Surname_ID]=" & surname_id & ";")
            DeleteAllRowsSE()
            Dim Target As Integer
            ' Val turns empty or non-numeric text into 0, which leaves the id with no target row
            ' after the delete above.
            Target = Val(Visit_Target.Text)

            If Target > 0 Then
                AddRowSE()
                RowDataSE("surname_id", surname_id)
                RowDataSE("target", Target)
                UpdateRowSE()
            End If
            SaveSE()

            If Cloud_Active = True Then
                ' This is called even when Target is 0.
                Create_Cloud_Visitation_Target(surname_id, Target)
            End If

            ' pass1 carries the entered value back out, and it is 0 when the target was cleared.
            pass1 = Val(Visit_Target.Text)

            Me.Close()

        Catch ex As Exception
            Dim progress As String = ""
            err("visitation target OK button", ex, progress)

        End Try

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

    Private Sub Visit_Target_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Visit_Target.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Visit_Target_TextChanged(sender As Object, e As EventArgs) Handles Visit_Target.TextChanged

    End Sub

End Class
