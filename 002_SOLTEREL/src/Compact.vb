''' <summary>
''' When first activated, the form shows itself, pumps messages so it paints, and runs
''' Compact_Data_Base. On a nonzero result it holds until the time stored at Load, reports
''' completion and sets pass1. Otherwise it warns that another user holds the database, unless x is
''' 23. The form closes itself in both cases.
''' </summary>
Public Class Compact

    Private tm1 As Single
    Private loaded As Integer
    Private Sub Compression_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Assigning True to the Integer loaded stores -1, so every later Activated event skips
        ' this body.
        If loaded = 0 Then
            loaded = True
            Me.Show()
            Application.DoEvents()

            Dim x As Integer

            If Compact_Data_Base(x) <> 0 Then

                ' Waits until timer() passes the value set at Load, or drops back below the Load
                ' time when it resets at midnight, so the window stays up briefly before reporting.
                While tm1 >= timer() AndAlso timer() >= tm1 - 4
                    Application.DoEvents()
                End While

                ProgressBar1.Style = ProgressBarStyle.Blocks
                Me.BringToFront()
                Me.Focus()
                MsgBox("Compacting has now been completed", MsgBoxStyle.Information, Pc)

                pass1 = True

            Else
                ProgressBar1.Style = ProgressBarStyle.Blocks
                ' A result of 23 closes the form silently, with no warning.
                If x <> 23 Then
                    Me.Focus()
                    MsgBox("Unable to Compact your data files because another user currently has access to the database. " & _
                            "Please make sure all users are not running Pastoral Care on their computers before attempting the compact the database. Rebooting this computer could be a solution to the problem if no other user is using Pastoral Care.", MsgBoxStyle.Information, Pc)
                End If
            End If

            Me.Close()

        End If
    End Sub

    Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Compression_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This sets the deadline four timer units after Load, which the wait loop in Activated
        ' compares against.
        tm1 = timer() + 4
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub ProgressBar1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseUp

    End Sub
End Class
