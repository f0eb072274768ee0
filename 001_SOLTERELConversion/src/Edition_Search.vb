Public Class Edition_Search

    Private Sub Edition_Search_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'this keeps the progress bar running for 2 seconds,
        'a progress bar was added to give the user some feedback in regards to the system performing a
        'necessary task that needed time to process, plus so they would not think the computer had crashed,
        'and would do something really stupid such as turn it off, or do a reset, etc.....
        Dim ending_time As Date
        ' UtcNow gives the full date and time, so the end time is never passed by a midnight wrap,
        ' and DoEvents keeps the marquee animating during the two-second wait.
        ending_time = DateTime.UtcNow.AddSeconds(2)
        Do Until ending_time < DateTime.UtcNow
            Application.DoEvents()
        Loop
        ' Closing ends the dialog once the wait ends.
        MyBase.Close()
    End Sub

    Private Sub Edition_Search_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Public Sub New()
        ' Auto_Set runs before InitializeComponent and Rescale_Set after it, so the controls exist
        ' when their fonts are resized.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Edition_Search_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
