''' <summary>
''' Runs the previous-edition check once, on the first Activated event, and leaves the outcome in
''' the shared pass1: it clears pass1, calls validate_previous_edition, and sets pass1 to 1 only
''' when that returns -1. Setting loaded to -1 first keeps later activations from repeating it. The
''' form then pumps messages until timer() passes its starting value plus 5, or falls below the
''' start. The wait is counted from before the check, so a slow check shortens it. The form then
''' closes and disposes itself.
''' </summary>
Public Class P_Valiadate_Upgrade_Progress
    Dim loaded As Integer

    Private Sub P_Valiadate_Upgrade_Progress_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        If loaded = 0 Then
            Application.DoEvents()
            pass1 = 0

            loaded = -1

            Dim temp1 As Single
            temp1 = timer() + 5

            If validate_previous_edition() = -1 Then
                pass1 = 1
            End If

            Do While temp1 >= timer() And timer() >= temp1 - 5
                Application.DoEvents()
            Loop

            Me.Close()
        End If
    End Sub

    Private Sub P_Valiadate_Upgrade_Progress_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub P_Valiadate_Upgrade_Progress_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
