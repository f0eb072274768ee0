''' <summary>
''' Lists the cloud church databases and stores the user's choice in shared variables. On load it
''' adds each non-empty entry among the first seven Cloud_Church_Names, selects the first one, sizes
''' the list and the form to the item count, and places the form relative to Splash. btn_Process, or
''' a double-click on an entry, copies the selected description and position into Cloud_church_name
''' and Cloud_church_pos and then closes the form. Closing sets Cloud_Load's progress bar back to
''' marquee.
''' </summary>
Public Class Cloud_DB_To_Load
    Private Sub Cloud_DB_To_Load_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Cloud_Load.TotalBytesProgressBar.Style = ProgressBarStyle.Marquee
        Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Cloud_DB_To_Load_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Error_Message$
        Try
            Cloud_Load.TotalBytesProgressBar.Style = ProgressBarStyle.Blocks

            For I = 0 To 6
                If Len(Cloud_Church_Names(I)) > 0 Then ListBuild(Church_Load, Cloud_Church_Names(I), Cloud_Church_Names_pos(I))
            Next I
            ' An empty list makes this assignment throw, so the Catch reports the error and the
            ' list and form keep their designer sizes.
            Church_Load.SelectedIndex = 0
            ' Each item adds 20 pixels to a base of 24, so 3 items give 84. With one item the
            ' designer height is kept.
            Dim J = Church_Load.Items.Count
            If J = 2 Then Church_Load.Height = 64
            If J = 3 Then Church_Load.Height = 84
            If J = 4 Then Church_Load.Height = 104
            If J = 5 Then Church_Load.Height = 124
            If J = 6 Then Church_Load.Height = 144
            If J = 7 Then Church_Load.Height = 164
            btn_Process.Top = Church_Load.Top + Church_Load.Height + 6
            Me.Height = btn_Process.Top + btn_Process.Height + 40
            Me.Left = Splash.Left + 220
            Me.Top = Splash.Top + 275
            ' If the form would run past the bottom of the primary screen, it is moved up so that
            ' its bottom sits 20 pixels above the screen edge.
            If Not Windows.Forms.Screen.PrimaryScreen.Bounds.Height >= Me.Top + Me.Height Then
                Me.Top = Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height - 20
            End If
        Catch ex As Exception
            Error_Message$ = ""
            Err("Cloud DB choice", ex, Error_Message$, 0)
        End Try
    End Sub
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Cloud_church_name = ListDesc(Church_Load, -1)
        Cloud_church_pos = ListItemD(Church_Load, -1)
        Close()
    End Sub

    Private Sub Church_Load_DoubleClick(sender As Object, e As EventArgs) Handles Church_Load.DoubleClick
        btn_Process.PerformClick()
    End Sub

    Private Sub Church_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Church_Load.SelectedIndexChanged

    End Sub
End Class
