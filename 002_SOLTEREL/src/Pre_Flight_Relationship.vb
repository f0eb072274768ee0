''' <summary>
''' Options dialog that reports its two checkboxes through shared flags when closed: pass13 and
''' pass14 become -1 if In_Surname or Hidden is checked, else 0. Hidden is enabled or disabled to
''' match In_Surname each time In_Surname changes. Loading sets Pre_Flight_Relationship_active to
''' -1, and Cancel also sets pass2 to -1.
''' </summary>
Public Class Pre_Flight_Relationship
    Private Sub Directory_options_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, Cancel included, so both flags are written even when the
        ' dialog is cancelled.
        If In_Surname.Checked Then
            pass13 = -1
        Else
            pass13 = 0
        End If

        If Hidden.Checked Then
            pass14 = -1
        Else
            pass14 = 0
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Directory_options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pre_Flight_Relationship_active = -1
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        Me.Close()
        Exit Sub
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()

    End Sub

    Private Sub Res_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname.CheckedChanged
        If In_Surname.Checked Then
            Hidden.Enabled = True

        Else
            Hidden.Enabled = False
        End If
    End Sub
End Class
